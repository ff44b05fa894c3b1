Partial Class frmmain
    Inherits System.Windows.Forms.Form

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmmain))
        '
        'zhgys_采购汇总ToolStripMenuItem
        '
        Me.zhgys_采购汇总ToolStripMenuItem.Name = "zhgys_采购汇总ToolStripMenuItem"
        Me.zhgys_采购汇总ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.zhgys_采购汇总ToolStripMenuItem.Text = "采购汇总"
        '
        'zhgys_采购明细ToolStripMenuItem
        '
        Me.zhgys_采购明细ToolStripMenuItem.Name = "zhgys_采购明细ToolStripMenuItem"
        Me.zhgys_采购明细ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.zhgys_采购明细ToolStripMenuItem.Text = "采购明细"
        '
        'zhgys_供应商采购商品查询ToolStripMenuItem
        '
        Me.zhgys_供应商采购商品查询ToolStripMenuItem.Name = "zhgys_供应商采购商品查询ToolStripMenuItem"
        Me.zhgys_供应商采购商品查询ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.zhgys_供应商采购商品查询ToolStripMenuItem.Text = "供应商采购商品查询"
        '
        'zhgys_商品采购价差异ToolStripMenuItem
        '
        Me.zhgys_商品采购价差异ToolStripMenuItem.Name = "zhgys_商品采购价差异ToolStripMenuItem"
        Me.zhgys_商品采购价差异ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.zhgys_商品采购价差异ToolStripMenuItem.Text = "商品采购价差异"
        '
        'zhgys_供应商商品动态ToolStripMenuItem
        '
        Me.zhgys_供应商商品动态ToolStripMenuItem.Name = "zhgys_供应商商品动态ToolStripMenuItem"
        Me.zhgys_供应商商品动态ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.zhgys_供应商商品动态ToolStripMenuItem.Text = "供应商商品动态"
        '
        'zhgys_供应商商品库存汇总ToolStripMenuItem
        '
        Me.zhgys_供应商商品库存汇总ToolStripMenuItem.Name = "zhgys_供应商商品库存汇总ToolStripMenuItem"
        Me.zhgys_供应商商品库存汇总ToolStripMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.zhgys_供应商商品库存汇总ToolStripMenuItem.Text = "供应商商品库存汇总"
        '
        'zh采购报表ToolStripMenuItem
        '
        Me.zh采购报表ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.zhcg_商品查询ToolStripMenuItem, Me.zhcg_供应商查询ToolStripMenuItem, Me.zhcg_进货单ToolStripMenuItem, Me.zhcg_商品采购汇总ToolStripMenuItem, Me.zhcg_商品采购明细ToolStripMenuItem, Me.zhcg_采购排行ToolStripMenuItem})
        Me.zh采购报表ToolStripMenuItem.Name = "zh采购报表ToolStripMenuItem"
        Me.zh采购报表ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.zh采购报表ToolStripMenuItem.Text = "采购报表"
        '
        'zhcg_商品查询ToolStripMenuItem
        '
        Me.zhcg_商品查询ToolStripMenuItem.Name = "zhcg_商品查询ToolStripMenuItem"
        Me.zhcg_商品查询ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.zhcg_商品查询ToolStripMenuItem.Text = "商品查询"
        '
        'zhcg_供应商查询ToolStripMenuItem
        '
        Me.zhcg_供应商查询ToolStripMenuItem.Name = "zhcg_供应商查询ToolStripMenuItem"
        Me.zhcg_供应商查询ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.zhcg_供应商查询ToolStripMenuItem.Text = "供应商查询"
        '
        'zhcg_进货单ToolStripMenuItem
        '
        Me.zhcg_进货单ToolStripMenuItem.Name = "zhcg_进货单ToolStripMenuItem"
        Me.zhcg_进货单ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.zhcg_进货单ToolStripMenuItem.Text = "进货单"
        '
        'zhcg_商品采购汇总ToolStripMenuItem
        '
        Me.zhcg_商品采购汇总ToolStripMenuItem.Name = "zhcg_商品采购汇总ToolStripMenuItem"
        Me.zhcg_商品采购汇总ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.zhcg_商品采购汇总ToolStripMenuItem.Text = "商品采购汇总"
        '
        'zhcg_商品采购明细ToolStripMenuItem
        '
        Me.zhcg_商品采购明细ToolStripMenuItem.Name = "zhcg_商品采购明细ToolStripMenuItem"
        Me.zhcg_商品采购明细ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.zhcg_商品采购明细ToolStripMenuItem.Text = "商品采购明细"
        '
        'zhcg_采购排行ToolStripMenuItem
        '
        Me.zhcg_采购排行ToolStripMenuItem.Name = "zhcg_采购排行ToolStripMenuItem"
        Me.zhcg_采购排行ToolStripMenuItem.Size = New System.Drawing.Size(168, 24)
        Me.zhcg_采购排行ToolStripMenuItem.Text = "采购排行"
        '
        'zh业务员报表ToolStripMenuItem
        '
        Me.zh业务员报表ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.zhywy_业务员业绩汇总ToolStripMenuItem, Me.zhywy_业务员业绩明细ToolStripMenuItem})
        Me.zh业务员报表ToolStripMenuItem.Name = "zh业务员报表ToolStripMenuItem"
        Me.zh业务员报表ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.zh业务员报表ToolStripMenuItem.Text = "业务员报表"
        '
        'zhywy_业务员业绩汇总ToolStripMenuItem
        '
        Me.zhywy_业务员业绩汇总ToolStripMenuItem.Name = "zhywy_业务员业绩汇总ToolStripMenuItem"
        Me.zhywy_业务员业绩汇总ToolStripMenuItem.Size = New System.Drawing.Size(183, 24)
        Me.zhywy_业务员业绩汇总ToolStripMenuItem.Text = "业务员业绩汇总"
        '
        'zhywy_业务员业绩明细ToolStripMenuItem
        '
        Me.zhywy_业务员业绩明细ToolStripMenuItem.Name = "zhywy_业务员业绩明细ToolStripMenuItem"
        Me.zhywy_业务员业绩明细ToolStripMenuItem.Size = New System.Drawing.Size(183, 24)
        Me.zhywy_业务员业绩明细ToolStripMenuItem.Text = "业务员业绩明细"
        '
        'zh财务运营ToolStripMenuItem
        '
        Me.zh财务运营ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.zhcw_业务提醒ToolStripMenuItem, Me.zhcw_店铺运营情况ToolStripMenuItem, Me.zhcw_分店价格比较ToolStripMenuItem, Me.ToolStripMenuItem24, Me.其它收入单查询ToolStripMenuItem, Me.费用支出单查询ToolStripMenuItem, Me.zhcw_收支类别统计ToolStripMenuItem, Me.zhcw_收支类别明细ToolStripMenuItem})
        Me.zh财务运营ToolStripMenuItem.Name = "zh财务运营ToolStripMenuItem"
        Me.zh财务运营ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.zh财务运营ToolStripMenuItem.Text = "财务、运营"
        '
        'zhcw_业务提醒ToolStripMenuItem
        '
        Me.zhcw_业务提醒ToolStripMenuItem.Name = "zhcw_业务提醒ToolStripMenuItem"
        Me.zhcw_业务提醒ToolStripMenuItem.Size = New System.Drawing.Size(183, 24)
        Me.zhcw_业务提醒ToolStripMenuItem.Text = "业务提醒"
        '
        'zhcw_店铺运营情况ToolStripMenuItem
        '
        Me.zhcw_店铺运营情况ToolStripMenuItem.Name = "zhcw_店铺运营情况ToolStripMenuItem"
        Me.zhcw_店铺运营情况ToolStripMenuItem.Size = New System.Drawing.Size(183, 24)
        Me.zhcw_店铺运营情况ToolStripMenuItem.Text = "店铺运营情况"
        '
        'zhcw_分店价格比较ToolStripMenuItem
        '
        Me.zhcw_分店价格比较ToolStripMenuItem.Name = "zhcw_分店价格比较ToolStripMenuItem"
        Me.zhcw_分店价格比较ToolStripMenuItem.Size = New System.Drawing.Size(183, 24)
        Me.zhcw_分店价格比较ToolStripMenuItem.Text = "分店价格比较"
        '
        'ToolStripMenuItem24
        '
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        Me.ToolStripMenuItem24.Size = New System.Drawing.Size(180, 6)
        '
        '其它收入单查询ToolStripMenuItem
        '
        Me.其它收入单查询ToolStripMenuItem.Name = "其它收入单查询ToolStripMenuItem"
        Me.其它收入单查询ToolStripMenuItem.Size = New System.Drawing.Size(183, 24)
        Me.其它收入单查询ToolStripMenuItem.Text = "其它收入单查询"
        '
        '费用支出单查询ToolStripMenuItem
        '
        Me.费用支出单查询ToolStripMenuItem.Name = "费用支出单查询ToolStripMenuItem"
        Me.费用支出单查询ToolStripMenuItem.Size = New System.Drawing.Size(183, 24)
        Me.费用支出单查询ToolStripMenuItem.Text = "费用支出单查询"
        '
        'zhcw_收支类别统计ToolStripMenuItem
        '
        Me.zhcw_收支类别统计ToolStripMenuItem.Name = "zhcw_收支类别统计ToolStripMenuItem"
        Me.zhcw_收支类别统计ToolStripMenuItem.Size = New System.Drawing.Size(183, 24)
        Me.zhcw_收支类别统计ToolStripMenuItem.Text = "收支类别统计"
        '
        'zhcw_收支类别明细ToolStripMenuItem
        '
        Me.zhcw_收支类别明细ToolStripMenuItem.Name = "zhcw_收支类别明细ToolStripMenuItem"
        Me.zhcw_收支类别明细ToolStripMenuItem.Size = New System.Drawing.Size(183, 24)
        Me.zhcw_收支类别明细ToolStripMenuItem.Text = "收支类别明细"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(195, 6)
        '
        '顾客自助查询窗口ToolStripMenuItem
        '
        Me.顾客自助查询窗口ToolStripMenuItem.Name = "顾客自助查询窗口ToolStripMenuItem"
        Me.顾客自助查询窗口ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.顾客自助查询窗口ToolStripMenuItem.Text = "顾客自助查询窗口"
        '
        '业务提醒ToolStripMenuItem
        '
        Me.业务提醒ToolStripMenuItem.Name = "业务提醒ToolStripMenuItem"
        Me.业务提醒ToolStripMenuItem.Size = New System.Drawing.Size(198, 24)
        Me.业务提醒ToolStripMenuItem.Text = "业务提醒"
        '
        '工具ToolStripMenuItem1
        '
        Me.工具ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.非正常退出的单据ToolStripMenuItem, Me.ToolStripMenuItem19, Me.清除所有表格的格式设置ToolStripMenuItem, Me.删除所有记忆的客户单价ToolStripMenuItem, Me.删除所有记忆的供应商单价ToolStripMenuItem, Me.删除所有分店的价格ToolStripMenuItem, Me.移出单据删除单据ToolStripMenuItem, Me.移回单据ToolStripMenuItem, Me.系统重建ToolStripMenuItem, Me.清空所有数据ToolStripMenuItem, Me.ToolStripMenuItem39, Me.打印商品标签ToolStripMenuItem, Me.ToolStripMenuItem48, Me.批量导入数据ToolStripMenuItem, Me.导入旧版软件里的数据ToolStripMenuItem})
        Me.工具ToolStripMenuItem1.Name = "工具ToolStripMenuItem1"
        Me.工具ToolStripMenuItem1.Size = New System.Drawing.Size(51, 24)
        Me.工具ToolStripMenuItem1.Text = "工具"
        '
        '非正常退出的单据ToolStripMenuItem
        '
        Me.非正常退出的单据ToolStripMenuItem.Name = "非正常退出的单据ToolStripMenuItem"
        Me.非正常退出的单据ToolStripMenuItem.Size = New System.Drawing.Size(287, 24)
        Me.非正常退出的单据ToolStripMenuItem.Text = "软件异常退出时没保存的单据"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(284, 6)
        '
        '清除所有表格的格式设置ToolStripMenuItem
        '
        Me.清除所有表格的格式设置ToolStripMenuItem.Name = "清除所有表格的格式设置ToolStripMenuItem"
        Me.清除所有表格的格式设置ToolStripMenuItem.Size = New System.Drawing.Size(287, 24)
        Me.清除所有表格的格式设置ToolStripMenuItem.Text = "清除所有表格的格式设置"
        '
        '删除所有记忆的客户单价ToolStripMenuItem
        '
        Me.删除所有记忆的客户单价ToolStripMenuItem.Name = "删除所有记忆的客户单价ToolStripMenuItem"
        Me.删除所有记忆的客户单价ToolStripMenuItem.Size = New System.Drawing.Size(287, 24)
        Me.删除所有记忆的客户单价ToolStripMenuItem.Text = "删除所有记忆的客户单价"
        '
        '删除所有记忆的供应商单价ToolStripMenuItem
        '
        Me.删除所有记忆的供应商单价ToolStripMenuItem.Name = "删除所有记忆的供应商单价ToolStripMenuItem"
        Me.删除所有记忆的供应商单价ToolStripMenuItem.Size = New System.Drawing.Size(287, 24)
        Me.删除所有记忆的供应商单价ToolStripMenuItem.Text = "删除所有记忆的供应商单价"
        '
        '删除所有分店的价格ToolStripMenuItem
        '
        Me.删除所有分店的价格ToolStripMenuItem.Name = "删除所有分店的价格ToolStripMenuItem"
        Me.删除所有分店的价格ToolStripMenuItem.Size = New System.Drawing.Size(287, 24)
        Me.删除所有分店的价格ToolStripMenuItem.Text = "删除所有分店的价格"
        '
        '移出单据删除单据ToolStripMenuItem
        '
        Me.移出单据删除单据ToolStripMenuItem.Name = "移出单据删除单据ToolStripMenuItem"
        Me.移出单据删除单据ToolStripMenuItem.Size = New System.Drawing.Size(287, 24)
        Me.移出单据删除单据ToolStripMenuItem.Text = "移出单据、删除单据"
        '
        '移回单据ToolStripMenuItem
        '
        Me.移回单据ToolStripMenuItem.Name = "移回单据ToolStripMenuItem"
        Me.移回单据ToolStripMenuItem.Size = New System.Drawing.Size(287, 24)
        Me.移回单据ToolStripMenuItem.Text = "移回单据"
        '
        '系统重建ToolStripMenuItem
        '
        Me.系统重建ToolStripMenuItem.Name = "系统重建ToolStripMenuItem"
        Me.系统重建ToolStripMenuItem.Size = New System.Drawing.Size(287, 24)
        Me.系统重建ToolStripMenuItem.Text = "系统重建"
        '
        '清空所有数据ToolStripMenuItem
        '
        Me.清空所有数据ToolStripMenuItem.Name = "清空所有数据ToolStripMenuItem"
        Me.清空所有数据ToolStripMenuItem.Size = New System.Drawing.Size(287, 24)
        Me.清空所有数据ToolStripMenuItem.Text = "清空所有数据"
        '
        'ToolStripMenuItem39
        '
        Me.ToolStripMenuItem39.Name = "ToolStripMenuItem39"
        Me.ToolStripMenuItem39.Size = New System.Drawing.Size(284, 6)
        '
        '打印商品标签ToolStripMenuItem
        '
        Me.打印商品标签ToolStripMenuItem.Name = "打印商品标签ToolStripMenuItem"
        Me.打印商品标签ToolStripMenuItem.Size = New System.Drawing.Size(287, 24)
        Me.打印商品标签ToolStripMenuItem.Text = "商品批量更改、打印标签"
        '
        'ToolStripMenuItem48
        '
        Me.ToolStripMenuItem48.Name = "ToolStripMenuItem48"
        Me.ToolStripMenuItem48.Size = New System.Drawing.Size(284, 6)
        '
        '批量导入数据ToolStripMenuItem
        '
        Me.批量导入数据ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.从excel文件导入商品信息ToolStripMenuItem, Me.从excel文件导入客户信息ToolStripMenuItem, Me.从excel文件导入供应商信息ToolStripMenuItem, Me.从excel文件导入会员信息ToolStripMenuItem})
        Me.批量导入数据ToolStripMenuItem.Name = "批量导入数据ToolStripMenuItem"
        Me.批量导入数据ToolStripMenuItem.Size = New System.Drawing.Size(287, 24)
        Me.批量导入数据ToolStripMenuItem.Text = "批量导入数据"
        '
        '从excel文件导入商品信息ToolStripMenuItem
        '
        Me.从excel文件导入商品信息ToolStripMenuItem.Name = "从excel文件导入商品信息ToolStripMenuItem"
        Me.从excel文件导入商品信息ToolStripMenuItem.Size = New System.Drawing.Size(266, 24)
        Me.从excel文件导入商品信息ToolStripMenuItem.Text = "从excel文件导入商品信息"
        '
        '从excel文件导入客户信息ToolStripMenuItem
        '
        Me.从excel文件导入客户信息ToolStripMenuItem.Name = "从excel文件导入客户信息ToolStripMenuItem"
        Me.从excel文件导入客户信息ToolStripMenuItem.Size = New System.Drawing.Size(266, 24)
        Me.从excel文件导入客户信息ToolStripMenuItem.Text = "从excel文件导入客户信息"
        '
        '从excel文件导入供应商信息ToolStripMenuItem
        '
        Me.从excel文件导入供应商信息ToolStripMenuItem.Name = "从excel文件导入供应商信息ToolStripMenuItem"
        Me.从excel文件导入供应商信息ToolStripMenuItem.Size = New System.Drawing.Size(266, 24)
        Me.从excel文件导入供应商信息ToolStripMenuItem.Text = "从excel文件导入供应商信息"
        '
        '从excel文件导入会员信息ToolStripMenuItem
        '
        Me.从excel文件导入会员信息ToolStripMenuItem.Name = "从excel文件导入会员信息ToolStripMenuItem"
        Me.从excel文件导入会员信息ToolStripMenuItem.Size = New System.Drawing.Size(266, 24)
        Me.从excel文件导入会员信息ToolStripMenuItem.Text = "从excel文件导入会员信息"
        '
        '导入旧版软件里的数据ToolStripMenuItem
        '
        Me.导入旧版软件里的数据ToolStripMenuItem.Name = "导入旧版软件里的数据ToolStripMenuItem"
        Me.导入旧版软件里的数据ToolStripMenuItem.Size = New System.Drawing.Size(287, 24)
        Me.导入旧版软件里的数据ToolStripMenuItem.Text = "导入早期7.xx旧版软件里的数据"
        '
        '系统ToolStripMenuItem
        '
        Me.系统ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.公司信息ToolStripMenuItem, Me.员工信息与权限ToolStripMenuItem, Me.更换操作员ToolStripMenuItem, Me.打印设置ToolStripMenuItem, Me.系统设置ToolStripMenuItem1, Me.结帐ToolStripMenuItem, Me.期初建帐ToolStripMenuItem, Me.系统日志ToolStripMenuItem, Me.检查更新ToolStripMenuItem, Me.使用帮助ToolStripMenuItem, Me.关于系统ToolStripMenuItem, Me.退出系统ToolStripMenuItem})
        Me.系统ToolStripMenuItem.Name = "系统ToolStripMenuItem"
        Me.系统ToolStripMenuItem.Size = New System.Drawing.Size(51, 24)
        Me.系统ToolStripMenuItem.Text = "系统"
        '
        '公司信息ToolStripMenuItem
        '
        Me.公司信息ToolStripMenuItem.Name = "公司信息ToolStripMenuItem"
        Me.公司信息ToolStripMenuItem.Size = New System.Drawing.Size(183, 24)
        Me.公司信息ToolStripMenuItem.Text = "公司信息"
        '
        '员工信息与权限ToolStripMenuItem
        '
        Me.员工信息与权限ToolStripMenuItem.Name = "员工信息与权限ToolStripMenuItem"
        Me.员工信息与权限ToolStripMenuItem.Size = New System.Drawing.Size(183, 24)
        Me.员工信息与权限ToolStripMenuItem.Text = "员工信息与权限"
        '
        '更换操作员ToolStripMenuItem
        '
        Me.更换操作员ToolStripMenuItem.Name = "更换操作员ToolStripMenuItem"
        Me.更换操作员ToolStripMenuItem.Size = New System.Drawing.Size(183, 24)
        Me.更换操作员ToolStripMenuItem.Text = "更换操作员"
        '
        '打印设置ToolStripMenuItem
        '
        Me.打印设置ToolStripMenuItem.Name = "打印设置ToolStripMenuItem"
        Me.打印设置ToolStripMenuItem.Size = New System.Drawing.Size(183, 24)
        Me.打印设置ToolStripMenuItem.Text = "打印设置"
        '
        '系统设置ToolStripMenuItem1
        '
        Me.系统设置ToolStripMenuItem1.Name = "系统设置ToolStripMenuItem1"
        Me.系统设置ToolStripMenuItem1.Size = New System.Drawing.Size(183, 24)
        Me.系统设置ToolStripMenuItem1.Text = "系统设置"
        '
        '结帐ToolStripMenuItem
        '
        Me.结帐ToolStripMenuItem.Name = "结帐ToolStripMenuItem"
        Me.结帐ToolStripMenuItem.Size = New System.Drawing.Size(183, 24)
        Me.结帐ToolStripMenuItem.Text = "结帐"
        '
        '期初建帐ToolStripMenuItem
        '
        Me.期初建帐ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.录入商品的期初库存成本单价ToolStripMenuItem, Me.录入客户的期初应收款ToolStripMenuItem, Me.录入供应商的期初应付款ToolStripMenuItem, Me.ToolStripMenuItem43, Me.结束期初ToolStripMenuItem})
        Me.期初建帐ToolStripMenuItem.Name = "期初建帐ToolStripMenuItem"
        Me.期初建帐ToolStripMenuItem.Size = New System.Drawing.Size(183, 24)
        Me.期初建帐ToolStripMenuItem.Text = "期初建帐"
        '
        '录入商品的期初库存成本单价ToolStripMenuItem
        '
        Me.录入商品的期初库存成本单价ToolStripMenuItem.Name = "录入商品的期初库存成本单价ToolStripMenuItem"
        Me.录入商品的期初库存成本单价ToolStripMenuItem.Size = New System.Drawing.Size(288, 24)
        Me.录入商品的期初库存成本单价ToolStripMenuItem.Text = "录入商品的期初库存、成本单价"
        '
        '录入客户的期初应收款ToolStripMenuItem
        '
        Me.录入客户的期初应收款ToolStripMenuItem.Name = "录入客户的期初应收款ToolStripMenuItem"
        Me.录入客户的期初应收款ToolStripMenuItem.Size = New System.Drawing.Size(288, 24)
        Me.录入客户的期初应收款ToolStripMenuItem.Text = "录入客户的期初应收款"
        '
        '录入供应商的期初应付款ToolStripMenuItem
        '
        Me.录入供应商的期初应付款ToolStripMenuItem.Name = "录入供应商的期初应付款ToolStripMenuItem"
        Me.录入供应商的期初应付款ToolStripMenuItem.Size = New System.Drawing.Size(288, 24)
        Me.录入供应商的期初应付款ToolStripMenuItem.Text = "录入供应商的期初应付款"
        '
        'ToolStripMenuItem43
        '
        Me.ToolStripMenuItem43.Name = "ToolStripMenuItem43"
        Me.ToolStripMenuItem43.Size = New System.Drawing.Size(285, 6)
        '
        '结束期初ToolStripMenuItem
        '
        Me.结束期初ToolStripMenuItem.Name = "结束期初ToolStripMenuItem"
        Me.结束期初ToolStripMenuItem.Size = New System.Drawing.Size(288, 24)
        Me.结束期初ToolStripMenuItem.Text = "结束期初"
        '
        '系统日志ToolStripMenuItem
        '
        Me.系统日志ToolStripMenuItem.Name = "系统日志ToolStripMenuItem"
        Me.系统日志ToolStripMenuItem.Size = New System.Drawing.Size(183, 24)
        Me.系统日志ToolStripMenuItem.Text = "系统日志"
        '
        '检查更新ToolStripMenuItem
        '
        Me.检查更新ToolStripMenuItem.Name = "检查更新ToolStripMenuItem"
        Me.检查更新ToolStripMenuItem.Size = New System.Drawing.Size(183, 24)
        Me.检查更新ToolStripMenuItem.Text = "软件升级"
        '
        '使用帮助ToolStripMenuItem
        '
        Me.使用帮助ToolStripMenuItem.Name = "使用帮助ToolStripMenuItem"
        Me.使用帮助ToolStripMenuItem.Size = New System.Drawing.Size(183, 24)
        Me.使用帮助ToolStripMenuItem.Text = "使用帮助"
        '
        '关于系统ToolStripMenuItem
        '
        Me.关于系统ToolStripMenuItem.Name = "关于系统ToolStripMenuItem"
        Me.关于系统ToolStripMenuItem.Size = New System.Drawing.Size(183, 24)
        Me.关于系统ToolStripMenuItem.Text = "关于系统"
        '
        '退出系统ToolStripMenuItem
        '
        Me.退出系统ToolStripMenuItem.Name = "退出系统ToolStripMenuItem"
        Me.退出系统ToolStripMenuItem.Size = New System.Drawing.Size(183, 24)
        Me.退出系统ToolStripMenuItem.Text = "退出系统"
        '
        '微信小程序ToolStripMenuItem
        '
        Me.微信小程序ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.设置商家编号ToolStripMenuItem, Me.ToolStripMenuItem17, Me.商家版ToolStripMenuItem, Me.ToolStripMenuItem22, Me.会员微信小程序ToolStripMenuItem, Me.ToolStripMenuItem20, Me.设置书库及帐号ToolStripMenuItem, Me.ToolStripMenuItem26, Me.会员公众号推送消息及自助操作ToolStripMenuItem})
        Me.微信小程序ToolStripMenuItem.Name = "微信小程序ToolStripMenuItem"
        Me.微信小程序ToolStripMenuItem.Size = New System.Drawing.Size(111, 24)
        Me.微信小程序ToolStripMenuItem.Text = "【增值服务】"
        '
        '设置商家编号ToolStripMenuItem
        '
        Me.设置商家编号ToolStripMenuItem.Name = "设置商家编号ToolStripMenuItem"
        Me.设置商家编号ToolStripMenuItem.Size = New System.Drawing.Size(294, 24)
        Me.设置商家编号ToolStripMenuItem.Text = "设置商家编号"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(291, 6)
        '
        '商家版ToolStripMenuItem
        '
        Me.商家版ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.微信商家小程序登陆帐号设置客户供应商会员ToolStripMenuItem, Me.微信小程序传入的单据ToolStripMenuItem})
        Me.商家版ToolStripMenuItem.Name = "商家版ToolStripMenuItem"
        Me.商家版ToolStripMenuItem.Size = New System.Drawing.Size(294, 24)
        Me.商家版ToolStripMenuItem.Text = "商家-微信小程序"
        '
        '微信商家小程序登陆帐号设置客户供应商会员ToolStripMenuItem
        '
        Me.微信商家小程序登陆帐号设置客户供应商会员ToolStripMenuItem.Name = "微信商家小程序登陆帐号设置客户供应商会员ToolStripMenuItem"
        Me.微信商家小程序登陆帐号设置客户供应商会员ToolStripMenuItem.Size = New System.Drawing.Size(423, 24)
        Me.微信商家小程序登陆帐号设置客户供应商会员ToolStripMenuItem.Text = "微信商家小程序登陆帐号设置：客户、供应商、会员"
        '
        '微信小程序传入的单据ToolStripMenuItem
        '
        Me.微信小程序传入的单据ToolStripMenuItem.Name = "微信小程序传入的单据ToolStripMenuItem"
        Me.微信小程序传入的单据ToolStripMenuItem.Size = New System.Drawing.Size(423, 24)
        Me.微信小程序传入的单据ToolStripMenuItem.Text = "微信商家小程序传入的单据"
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(291, 6)
        '
        '会员微信小程序ToolStripMenuItem
        '
        Me.会员微信小程序ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.微商城ToolStripMenuItem, Me.商城订单ToolStripMenuItem, Me.ToolStripMenuItem23, Me.书单ToolStripMenuItem, Me.ToolStripMenuItem29, Me.客服ToolStripMenuItem, Me.消息中心ToolStripMenuItem})
        Me.会员微信小程序ToolStripMenuItem.Name = "会员微信小程序ToolStripMenuItem"
        Me.会员微信小程序ToolStripMenuItem.Size = New System.Drawing.Size(294, 24)
        Me.会员微信小程序ToolStripMenuItem.Text = "微商城"
        '
        '微商城ToolStripMenuItem
        '
        Me.微商城ToolStripMenuItem.Name = "微商城ToolStripMenuItem"
        Me.微商城ToolStripMenuItem.Size = New System.Drawing.Size(152, 24)
        Me.微商城ToolStripMenuItem.Text = "微商城"
        '
        '商城订单ToolStripMenuItem
        '
        Me.商城订单ToolStripMenuItem.Name = "商城订单ToolStripMenuItem"
        Me.商城订单ToolStripMenuItem.Size = New System.Drawing.Size(152, 24)
        Me.商城订单ToolStripMenuItem.Text = "商城订单"
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.Size = New System.Drawing.Size(149, 6)
        '
        '客服ToolStripMenuItem
        '
        Me.客服ToolStripMenuItem.Image = CType(resources.GetObject("客服ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.客服ToolStripMenuItem.Name = "客服ToolStripMenuItem"
        Me.客服ToolStripMenuItem.Size = New System.Drawing.Size(152, 24)
        Me.客服ToolStripMenuItem.Text = "客服"
        '
        '消息中心ToolStripMenuItem
        '
        Me.消息中心ToolStripMenuItem.Name = "消息中心ToolStripMenuItem"
        Me.消息中心ToolStripMenuItem.Size = New System.Drawing.Size(152, 24)
        Me.消息中心ToolStripMenuItem.Text = "消息中心"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(291, 6)
        '
        '设置书库及帐号ToolStripMenuItem
        '
        Me.设置书库及帐号ToolStripMenuItem.Name = "设置书库及帐号ToolStripMenuItem"
        Me.设置书库及帐号ToolStripMenuItem.Size = New System.Drawing.Size(294, 24)
        Me.设置书库及帐号ToolStripMenuItem.Text = "商品库"
        '
        'ToolStripMenuItem26
        '
        Me.ToolStripMenuItem26.Name = "ToolStripMenuItem26"
        Me.ToolStripMenuItem26.Size = New System.Drawing.Size(291, 6)
        '
        '会员公众号推送消息及自助操作ToolStripMenuItem
        '
        Me.会员公众号推送消息及自助操作ToolStripMenuItem.Name = "会员公众号推送消息及自助操作ToolStripMenuItem"
        Me.会员公众号推送消息及自助操作ToolStripMenuItem.Size = New System.Drawing.Size(294, 24)
        Me.会员公众号推送消息及自助操作ToolStripMenuItem.Text = "会员-公众号推送消息及自助操作"
        '
        'Pan_Left
        '
        Me.Pan_Left.BackgroundImage = CType(resources.GetObject("Pan_Left.BackgroundImage"), System.Drawing.Image)
        Me.Pan_Left.Controls.Add(Me.UcLeft_Exit)
        Me.Pan_Left.Controls.Add(Me.Panel18)
        Me.Pan_Left.Controls.Add(Me.UcLeft_Sys)
        Me.Pan_Left.Controls.Add(Me.Panel19)
        Me.Pan_Left.Controls.Add(Me.UcLeft_kcgl)
        Me.Pan_Left.Controls.Add(Me.Panel26)
        Me.Pan_Left.Controls.Add(Me.UcLeft_Srzc)
        Me.Pan_Left.Controls.Add(Me.Panel16)
        Me.Pan_Left.Controls.Add(Me.UcLeft_Cgjh)
        Me.Pan_Left.Controls.Add(Me.Panel17)
        Me.Pan_Left.Controls.Add(Me.UcLeft_Sale)
        Me.Pan_Left.Controls.Add(Me.Panel43)
        Me.Pan_Left.Controls.Add(Me.UCLeft_base)
        Me.Pan_Left.Controls.Add(Me.Panel46)
        Me.Pan_Left.Controls.Add(Me.Panel5)
        Me.Pan_Left.Controls.Add(Me.lbreginfo)
        Me.Pan_Left.Controls.Add(Me.lbgstel)
        Me.Pan_Left.Controls.Add(Me.lbver)
        Me.Pan_Left.Controls.Add(Me.lbhttp)
        Me.Pan_Left.Dock = System.Windows.Forms.DockStyle.Left
        Me.Pan_Left.Location = New System.Drawing.Point(0, 96)
        Me.Pan_Left.Margin = New System.Windows.Forms.Padding(0)
        Me.Pan_Left.Name = "Pan_Left"
        Me.Pan_Left.Size = New System.Drawing.Size(185, 598)
        Me.Pan_Left.TabIndex = 3
        '
        'UcLeft_Exit
        '
        Me.UcLeft_Exit.BackColor = System.Drawing.Color.Transparent
        Me.UcLeft_Exit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UcLeft_Exit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UcLeft_Exit.Dock = System.Windows.Forms.DockStyle.Top
        Me.UcLeft_Exit.FlatAppearance.BorderSize = 0
        Me.UcLeft_Exit.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UcLeft_Exit.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UcLeft_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UcLeft_Exit.Image = CType(resources.GetObject("UcLeft_Exit.Image"), System.Drawing.Image)
        Me.UcLeft_Exit.Location = New System.Drawing.Point(0, 311)
        Me.UcLeft_Exit.Name = "UcLeft_Exit"
        Me.UcLeft_Exit.Size = New System.Drawing.Size(185, 44)
        Me.UcLeft_Exit.TabIndex = 97
        Me.UcLeft_Exit.UseVisualStyleBackColor = False
        '
        'Panel18
        '
        Me.Panel18.BackColor = System.Drawing.Color.Transparent
        Me.Panel18.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel18.Location = New System.Drawing.Point(0, 306)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(185, 5)
        Me.Panel18.TabIndex = 96
        '
        'UcLeft_Sys
        '
        Me.UcLeft_Sys.BackColor = System.Drawing.Color.Transparent
        Me.UcLeft_Sys.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UcLeft_Sys.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UcLeft_Sys.Dock = System.Windows.Forms.DockStyle.Top
        Me.UcLeft_Sys.FlatAppearance.BorderSize = 0
        Me.UcLeft_Sys.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UcLeft_Sys.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UcLeft_Sys.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UcLeft_Sys.Image = CType(resources.GetObject("UcLeft_Sys.Image"), System.Drawing.Image)
        Me.UcLeft_Sys.Location = New System.Drawing.Point(0, 262)
        Me.UcLeft_Sys.Name = "UcLeft_Sys"
        Me.UcLeft_Sys.Size = New System.Drawing.Size(185, 44)
        Me.UcLeft_Sys.TabIndex = 95
        Me.UcLeft_Sys.UseVisualStyleBackColor = False
        '
        'Panel19
        '
        Me.Panel19.BackColor = System.Drawing.Color.Transparent
        Me.Panel19.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel19.Location = New System.Drawing.Point(0, 257)
        Me.Panel19.Name = "Panel19"
        Me.Panel19.Size = New System.Drawing.Size(185, 5)
        Me.Panel19.TabIndex = 94
        '
        'UcLeft_kcgl
        '
        Me.UcLeft_kcgl.BackColor = System.Drawing.Color.Transparent
        Me.UcLeft_kcgl.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UcLeft_kcgl.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UcLeft_kcgl.Dock = System.Windows.Forms.DockStyle.Top
        Me.UcLeft_kcgl.FlatAppearance.BorderSize = 0
        Me.UcLeft_kcgl.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UcLeft_kcgl.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UcLeft_kcgl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UcLeft_kcgl.Image = CType(resources.GetObject("UcLeft_kcgl.Image"), System.Drawing.Image)
        Me.UcLeft_kcgl.Location = New System.Drawing.Point(0, 213)
        Me.UcLeft_kcgl.Name = "UcLeft_kcgl"
        Me.UcLeft_kcgl.Size = New System.Drawing.Size(185, 44)
        Me.UcLeft_kcgl.TabIndex = 93
        Me.UcLeft_kcgl.UseVisualStyleBackColor = False
        '
        'Panel26
        '
        Me.Panel26.BackColor = System.Drawing.Color.Transparent
        Me.Panel26.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel26.Location = New System.Drawing.Point(0, 208)
        Me.Panel26.Name = "Panel26"
        Me.Panel26.Size = New System.Drawing.Size(185, 5)
        Me.Panel26.TabIndex = 92
        '
        'UcLeft_Srzc
        '
        Me.UcLeft_Srzc.BackColor = System.Drawing.Color.Transparent
        Me.UcLeft_Srzc.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UcLeft_Srzc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UcLeft_Srzc.Dock = System.Windows.Forms.DockStyle.Top
        Me.UcLeft_Srzc.FlatAppearance.BorderSize = 0
        Me.UcLeft_Srzc.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UcLeft_Srzc.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UcLeft_Srzc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UcLeft_Srzc.Image = CType(resources.GetObject("UcLeft_Srzc.Image"), System.Drawing.Image)
        Me.UcLeft_Srzc.Location = New System.Drawing.Point(0, 164)
        Me.UcLeft_Srzc.Name = "UcLeft_Srzc"
        Me.UcLeft_Srzc.Size = New System.Drawing.Size(185, 44)
        Me.UcLeft_Srzc.TabIndex = 91
        Me.UcLeft_Srzc.UseVisualStyleBackColor = False
        '
        'Panel16
        '
        Me.Panel16.BackColor = System.Drawing.Color.Transparent
        Me.Panel16.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel16.Location = New System.Drawing.Point(0, 159)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(185, 5)
        Me.Panel16.TabIndex = 90
        '
        'UcLeft_Cgjh
        '
        Me.UcLeft_Cgjh.BackColor = System.Drawing.Color.Transparent
        Me.UcLeft_Cgjh.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UcLeft_Cgjh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UcLeft_Cgjh.Dock = System.Windows.Forms.DockStyle.Top
        Me.UcLeft_Cgjh.FlatAppearance.BorderSize = 0
        Me.UcLeft_Cgjh.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UcLeft_Cgjh.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UcLeft_Cgjh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UcLeft_Cgjh.Image = CType(resources.GetObject("UcLeft_Cgjh.Image"), System.Drawing.Image)
        Me.UcLeft_Cgjh.Location = New System.Drawing.Point(0, 115)
        Me.UcLeft_Cgjh.Name = "UcLeft_Cgjh"
        Me.UcLeft_Cgjh.Size = New System.Drawing.Size(185, 44)
        Me.UcLeft_Cgjh.TabIndex = 89
        Me.UcLeft_Cgjh.UseVisualStyleBackColor = False
        '
        'Panel17
        '
        Me.Panel17.BackColor = System.Drawing.Color.Transparent
        Me.Panel17.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel17.Location = New System.Drawing.Point(0, 110)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(185, 5)
        Me.Panel17.TabIndex = 88
        '
        'UcLeft_Sale
        '
        Me.UcLeft_Sale.BackColor = System.Drawing.Color.Transparent
        Me.UcLeft_Sale.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UcLeft_Sale.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UcLeft_Sale.Dock = System.Windows.Forms.DockStyle.Top
        Me.UcLeft_Sale.FlatAppearance.BorderSize = 0
        Me.UcLeft_Sale.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UcLeft_Sale.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UcLeft_Sale.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UcLeft_Sale.Image = CType(resources.GetObject("UcLeft_Sale.Image"), System.Drawing.Image)
        Me.UcLeft_Sale.Location = New System.Drawing.Point(0, 66)
        Me.UcLeft_Sale.Name = "UcLeft_Sale"
        Me.UcLeft_Sale.Size = New System.Drawing.Size(185, 44)
        Me.UcLeft_Sale.TabIndex = 87
        Me.UcLeft_Sale.UseVisualStyleBackColor = False
        '
        'Panel43
        '
        Me.Panel43.BackColor = System.Drawing.Color.Transparent
        Me.Panel43.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel43.Location = New System.Drawing.Point(0, 61)
        Me.Panel43.Name = "Panel43"
        Me.Panel43.Size = New System.Drawing.Size(185, 5)
        Me.Panel43.TabIndex = 86
        '
        'UCLeft_base
        '
        Me.UCLeft_base.BackColor = System.Drawing.Color.Transparent
        Me.UCLeft_base.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.UCLeft_base.Cursor = System.Windows.Forms.Cursors.Hand
        Me.UCLeft_base.Dock = System.Windows.Forms.DockStyle.Top
        Me.UCLeft_base.FlatAppearance.BorderSize = 0
        Me.UCLeft_base.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.UCLeft_base.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.UCLeft_base.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UCLeft_base.Image = CType(resources.GetObject("UCLeft_base.Image"), System.Drawing.Image)
        Me.UCLeft_base.Location = New System.Drawing.Point(0, 17)
        Me.UCLeft_base.Name = "UCLeft_base"
        Me.UCLeft_base.Size = New System.Drawing.Size(185, 44)
        Me.UCLeft_base.TabIndex = 85
        Me.UCLeft_base.UseVisualStyleBackColor = False
        '
        'Panel46
        '
        Me.Panel46.BackColor = System.Drawing.Color.Transparent
        Me.Panel46.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel46.Location = New System.Drawing.Point(0, 12)
        Me.Panel46.Name = "Panel46"
        Me.Panel46.Size = New System.Drawing.Size(185, 5)
        Me.Panel46.TabIndex = 84
        '
        'Panel5
        '
        Me.Panel5.BackgroundImage = CType(resources.GetObject("Panel5.BackgroundImage"), System.Drawing.Image)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(185, 12)
        Me.Panel5.TabIndex = 83
        '
        'lbreginfo
        '
        Me.lbreginfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbreginfo.AutoSize = True
        Me.lbreginfo.BackColor = System.Drawing.Color.Transparent
        Me.lbreginfo.ForeColor = System.Drawing.Color.Red
        Me.lbreginfo.Location = New System.Drawing.Point(20, 481)
        Me.lbreginfo.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbreginfo.Name = "lbreginfo"
        Me.lbreginfo.Size = New System.Drawing.Size(41, 12)
        Me.lbreginfo.TabIndex = 6
        Me.lbreginfo.Text = "已注册"
        '
        'lbgstel
        '
        Me.lbgstel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbgstel.AutoSize = True
        Me.lbgstel.BackColor = System.Drawing.Color.Transparent
        Me.lbgstel.ForeColor = System.Drawing.Color.White
        Me.lbgstel.Location = New System.Drawing.Point(20, 531)
        Me.lbgstel.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbgstel.Name = "lbgstel"
        Me.lbgstel.Size = New System.Drawing.Size(83, 12)
        Me.lbgstel.TabIndex = 7
        Me.lbgstel.Text = "0000-12345678"
        '
        'lbver
        '
        Me.lbver.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbver.AutoSize = True
        Me.lbver.BackColor = System.Drawing.Color.Transparent
        Me.lbver.ForeColor = System.Drawing.Color.White
        Me.lbver.Location = New System.Drawing.Point(20, 506)
        Me.lbver.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbver.Name = "lbver"
        Me.lbver.Size = New System.Drawing.Size(101, 12)
        Me.lbver.TabIndex = 5
        Me.lbver.Text = "版本: {0}.{1:00}"
        '
        'lbhttp
        '
        Me.lbhttp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbhttp.AutoSize = True
        Me.lbhttp.BackColor = System.Drawing.Color.Transparent
        Me.lbhttp.LinkColor = System.Drawing.Color.White
        Me.lbhttp.Location = New System.Drawing.Point(20, 556)
        Me.lbhttp.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lbhttp.Name = "lbhttp"
        Me.lbhttp.Size = New System.Drawing.Size(137, 12)
        Me.lbhttp.TabIndex = 50
        Me.lbhttp.TabStop = True
        Me.lbhttp.Text = "Http://www.vendor.example"
        '
        'BtnStart_Promt
        '
        Me.BtnStart_Promt.AutoSize = True
        Me.BtnStart_Promt.BackColor = System.Drawing.Color.Transparent
        Me.BtnStart_Promt.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.BtnStart_Promt.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnStart_Promt.Dock = System.Windows.Forms.DockStyle.Right
        Me.BtnStart_Promt.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.BtnStart_Promt.FlatAppearance.BorderSize = 0
        Me.BtnStart_Promt.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.BtnStart_Promt.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.BtnStart_Promt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnStart_Promt.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.BtnStart_Promt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BtnStart_Promt.Location = New System.Drawing.Point(601, 0)
        Me.BtnStart_Promt.Margin = New System.Windows.Forms.Padding(0)
        Me.BtnStart_Promt.Name = "BtnStart_Promt"
        Me.BtnStart_Promt.Padding = New System.Windows.Forms.Padding(10, 0, 6, 0)
        Me.BtnStart_Promt.Size = New System.Drawing.Size(82, 30)
        Me.BtnStart_Promt.TabIndex = 9
        Me.BtnStart_Promt.Text = "业务提醒"
        Me.BtnStart_Promt.UseVisualStyleBackColor = False
        '
        'Btntalk
        '
        Me.Btntalk.AutoSize = True
        Me.Btntalk.BackColor = System.Drawing.Color.Transparent
        Me.Btntalk.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Btntalk.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Btntalk.Dock = System.Windows.Forms.DockStyle.Right
        Me.Btntalk.FlatAppearance.BorderColor = System.Drawing.Color.PowderBlue
        Me.Btntalk.FlatAppearance.BorderSize = 0
        Me.Btntalk.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Btntalk.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Btntalk.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Btntalk.Font = New System.Drawing.Font("微软雅黑", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Btntalk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btntalk.Location = New System.Drawing.Point(531, 0)
        Me.Btntalk.Margin = New System.Windows.Forms.Padding(0)
        Me.Btntalk.Name = "Btntalk"
        Me.Btntalk.Padding = New System.Windows.Forms.Padding(10, 0, 6, 0)
        Me.Btntalk.Size = New System.Drawing.Size(70, 30)
        Me.Btntalk.TabIndex = 8
        Me.Btntalk.Text = "聊天室"
        Me.Btntalk.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackgroundImage = CType(resources.GetObject("Panel1.BackgroundImage"), System.Drawing.Image)
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.Panel33)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 28)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1020, 68)
        Me.Panel1.TabIndex = 2
        '
        'Panel33
        '
        Me.Panel33.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel33.AutoSize = True
        Me.Panel33.BackColor = System.Drawing.Color.Transparent
        Me.Panel33.BackgroundImage = CType(resources.GetObject("Panel33.BackgroundImage"), System.Drawing.Image)
        Me.Panel33.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Panel33.Location = New System.Drawing.Point(22, 21)
        Me.Panel33.Name = "Panel33"
        Me.Panel33.Size = New System.Drawing.Size(331, 36)
        Me.Panel33.TabIndex = 52
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Controls.Add(Me.Lbcurgh)
        Me.Panel3.Controls.Add(Me.LbStoreName)
        Me.Panel3.Controls.Add(Me.PictureBox2)
        Me.Panel3.Controls.Add(Me.PictureBox1)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel3.Location = New System.Drawing.Point(668, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(352, 68)
        Me.Panel3.TabIndex = 4
        '
        'Lbcurgh
        '
        Me.Lbcurgh.AutoSize = True
        Me.Lbcurgh.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Lbcurgh.ForeColor = System.Drawing.Color.White
        Me.Lbcurgh.Location = New System.Drawing.Point(216, 39)
        Me.Lbcurgh.Name = "Lbcurgh"
        Me.Lbcurgh.Size = New System.Drawing.Size(53, 20)
        Me.Lbcurgh.TabIndex = 3
        Me.Lbcurgh.Text = "DEMO"
        '
        'LbStoreName
        '
        Me.LbStoreName.AutoSize = True
        Me.LbStoreName.Font = New System.Drawing.Font("宋体", 15.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.LbStoreName.ForeColor = System.Drawing.Color.White
        Me.LbStoreName.Location = New System.Drawing.Point(60, 39)
        Me.LbStoreName.Name = "LbStoreName"
        Me.LbStoreName.Size = New System.Drawing.Size(53, 20)
        Me.LbStoreName.TabIndex = 2
        Me.LbStoreName.Text = "0014"
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.主窗口中间_员工
        Me.PictureBox2.Location = New System.Drawing.Point(179, 26)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(36, 36)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox2.TabIndex = 1
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.电脑图标
        Me.PictureBox1.Location = New System.Drawing.Point(20, 25)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(32, 33)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        '查询报表ToolStripMenuItem
        '
        Me.查询报表ToolStripMenuItem.Image = My.Resources.Resources.放大镜
        Me.查询报表ToolStripMenuItem.Name = "查询报表ToolStripMenuItem"
        Me.查询报表ToolStripMenuItem.Size = New System.Drawing.Size(96, 21)
        Me.查询报表ToolStripMenuItem.Text = "查询、报表"
        '
        '仓库管理ToolStripMenuItem
        '
        Me.仓库管理ToolStripMenuItem.Name = "仓库管理ToolStripMenuItem"
        Me.仓库管理ToolStripMenuItem.Size = New System.Drawing.Size(84, 21)
        Me.仓库管理ToolStripMenuItem.Text = "仓库管理"
        '
        '系统设置ToolStripMenuItem
        '
        Me.系统设置ToolStripMenuItem.Name = "系统设置ToolStripMenuItem"
        Me.系统设置ToolStripMenuItem.Size = New System.Drawing.Size(60, 21)
        Me.系统设置ToolStripMenuItem.Text = "系统"
        '
        'PanMid_base
        '
        Me.PanMid_base.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanMid_base.Controls.Add(Me.Uc_Btn_Mid_pfxs)
        Me.PanMid_base.Controls.Add(Me.Uc_Btn_Mid_kcgl)
        Me.PanMid_base.Controls.Add(Me.Uc_Btn_Mid_qtls)
        Me.PanMid_base.Controls.Add(Me.Uc_Btn_Mid_cgjh)
        Me.PanMid_base.Controls.Add(Me.Panel6)
        Me.PanMid_base.Controls.Add(Me.Label7)
        Me.PanMid_base.Location = New System.Drawing.Point(258, 133)
        Me.PanMid_base.Name = "PanMid_base"
        Me.PanMid_base.Size = New System.Drawing.Size(794, 467)
        Me.PanMid_base.TabIndex = 18
        Me.PanMid_base.Visible = False
        '
        'Uc_Btn_Mid_pfxs
        '
        Me.Uc_Btn_Mid_pfxs.BackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_pfxs.BackgroundImage = CType(resources.GetObject("Uc_Btn_Mid_pfxs.BackgroundImage"), System.Drawing.Image)
        Me.Uc_Btn_Mid_pfxs.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Uc_Btn_Mid_pfxs.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Uc_Btn_Mid_pfxs.FlatAppearance.BorderSize = 0
        Me.Uc_Btn_Mid_pfxs.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Uc_Btn_Mid_pfxs.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
    End Sub
End Class
