Partial Class frmmain
    Inherits System.Windows.Forms.Form

    Friend WithEvents 移回单据ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 清空所有数据ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 结帐ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanMid_base As System.Windows.Forms.Panel
    Friend WithEvents Uc_Btn_Mid_pfxs As WindowsApplication1.Uc_Btn_Mid
    Friend WithEvents Uc_Btn_Mid_kcgl As WindowsApplication1.Uc_Btn_Mid
    Friend WithEvents Uc_Btn_Mid_qtls As WindowsApplication1.Uc_Btn_Mid
    Friend WithEvents Uc_Btn_Mid_cgjh As WindowsApplication1.Uc_Btn_Mid
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents UC_Btn_Down_base_gysxx As WindowsApplication1.UC_Btn_Down_base
    Friend WithEvents UC_Btn_Down_base_khxx As WindowsApplication1.UC_Btn_Down_base
    Friend WithEvents UC_Btn_Down_base_hyxx As WindowsApplication1.UC_Btn_Down_base
    Friend WithEvents UC_Btn_Down_base_docfind As WindowsApplication1.UC_Btn_Down_base
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ContextMenu_kcgl As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 库存盘点ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 库存转仓ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 库存报损ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 库存报溢ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents UC_Btn_Down_base_jsfs As WindowsApplication1.UC_Btn_Down_base
    Friend WithEvents UC_Btn_Down_base_khxx2 As WindowsApplication1.UC_Btn_Down_base
    Friend WithEvents UC_Btn_Down_base_hyxx2 As WindowsApplication1.UC_Btn_Down_base
    Friend WithEvents UC_Btn_Down_base_frmdoc2 As WindowsApplication1.UC_Btn_Down_base
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Uc_Btn_Mid_pfth As WindowsApplication1.Uc_Btn_Mid
    Friend WithEvents Uc_Btn_Mid_qtls2 As WindowsApplication1.Uc_Btn_Mid
    Friend WithEvents Uc_Btn_Mid_xssk As WindowsApplication1.Uc_Btn_Mid
    Friend WithEvents Uc_Btn_Mid_pfxs2 As WindowsApplication1.Uc_Btn_Mid
    Friend WithEvents PanMid_sale As System.Windows.Forms.Panel
    Friend WithEvents UC_Btn_Down_base_lshd As WindowsApplication1.UC_Btn_Down_base
    Friend WithEvents UC_Btn_Down_base_jsfs2 As WindowsApplication1.UC_Btn_Down_base
    Friend WithEvents UC_Btn_Down_base_frmdoc As WindowsApplication1.UC_Btn_Down_base
    Friend WithEvents PanMid_cgjh As System.Windows.Forms.Panel
    Friend WithEvents Uc_Btn_Mid_cgth As WindowsApplication1.Uc_Btn_Mid
    Friend WithEvents Uc_Btn_Mid_cgfk As WindowsApplication1.Uc_Btn_Mid
    Friend WithEvents Uc_Btn_Mid_cgjh2 As WindowsApplication1.Uc_Btn_Mid
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents UC_Btn_Down_base_storename3 As WindowsApplication1.UC_Btn_Down_base

End Class
