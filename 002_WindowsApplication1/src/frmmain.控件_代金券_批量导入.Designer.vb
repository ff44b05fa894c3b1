Partial Class frmmain
    Inherits System.Windows.Forms.Form

    Friend WithEvents 代金券ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 新增代金券ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 查询代金券ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem57 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 零售自动赠送代金券活动ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Uc_Btn_Mid_gh As WindowsApplication1.Uc_Btn_Mid
    Friend WithEvents Uc_Btn_Mid_sjyd As WindowsApplication1.Uc_Btn_Mid
    Friend WithEvents Uc_Btn_Mid_jc As WindowsApplication1.Uc_Btn_Mid
    Friend WithEvents UC_Btn_Down_base_zjset As WindowsApplication1.UC_Btn_Down_base
    Friend WithEvents 批量导入数据ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 从excel文件导入商品信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 从excel文件导入客户信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 从excel文件导入供应商信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 从excel文件导入会员信息ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 顾客自助查询窗口ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zh库存报表ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zh会员报表ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zh客户报表ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zh销售报表ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zh供应商报表ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zh采购报表ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zh业务员报表ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents zh财务运营ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UC_Btn_Down_report_zhcw5 As WindowsApplication1.UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhywy5 As WindowsApplication1.UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhhy5 As WindowsApplication1.UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhcg5 As WindowsApplication1.UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhgys5 As WindowsApplication1.UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhxs5 As WindowsApplication1.UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhkh5 As WindowsApplication1.UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhkc5 As WindowsApplication1.UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhcx5 As WindowsApplication1.UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhcw1 As WindowsApplication1.UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhywy1 As WindowsApplication1.UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhhy1 As WindowsApplication1.UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhcg1 As WindowsApplication1.UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhgys1 As WindowsApplication1.UC_Btn_Down_report
    Friend WithEvents UC_Btn_Down_report_zhxs1 As WindowsApplication1.UC_Btn_Down_report
End Class
