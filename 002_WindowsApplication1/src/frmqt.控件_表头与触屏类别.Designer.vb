Partial Class frmqt
    Inherits System.Windows.Forms.Form


    Friend WithEvents 从txt文件导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 从Excel文件导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnUseHyJf As System.Windows.Forms.Button
    Friend WithEvents MnuUseHyJf As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtnHy_Lsqk_Js As System.Windows.Forms.Button
    Friend WithEvents MnuHy_Lsqk_Js As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer_time As System.Windows.Forms.Timer
    Friend WithEvents MnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanInput_hjqt As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents txtStoreName As System.Windows.Forms.Label
    Friend WithEvents lbhykh As System.Windows.Forms.Label
    Friend WithEvents PanHeader3 As System.Windows.Forms.Panel
    Friend WithEvents PanHeader2 As System.Windows.Forms.Panel
    Friend WithEvents lbhy_info As System.Windows.Forms.Label
    Friend WithEvents lbjqbh As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents PanHeader4 As System.Windows.Forms.Panel
    Friend WithEvents PanBz As System.Windows.Forms.Panel
    Friend WithEvents PanYwy As System.Windows.Forms.Panel
    Friend WithEvents PanCk As System.Windows.Forms.Panel
    Friend WithEvents MnuOfflineSale_Down As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuOfflineSale_Upload As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer_OfflineSale As System.Windows.Forms.Timer
    Friend WithEvents BtnTh_SOu_Djbh As System.Windows.Forms.Button
    Friend WithEvents MNUTh_SOu_Djbh As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuSys_Rec As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuSoft_Update As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPrnSet As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuset_gsxx As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtnZsSp As System.Windows.Forms.Button
    Friend WithEvents MnuZsSp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuSet_Offlinesale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbUp_Dj_info_And_Jygq As System.Windows.Forms.Label
    Friend WithEvents lbkcsl As System.Windows.Forms.Label
    Friend WithEvents MnuHy_Chg_Pass As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtnHy_Chg_pass As System.Windows.Forms.Button
    Friend WithEvents PanInput_hjje As System.Windows.Forms.Panel
    Friend WithEvents txthjtcje As System.Windows.Forms.TextBox
    Friend WithEvents SplitContainer_Sp As System.Windows.Forms.SplitContainer
    Friend WithEvents FlowLayoutDoc As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents chklike As System.Windows.Forms.CheckBox
    Friend WithEvents txtcpbh As System.Windows.Forms.TextBox
    Friend WithEvents FlowLayoutDocSPLBmin As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents FlowLayoutDocSPLBmax As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnminlb_left As System.Windows.Forms.Button
    Friend WithEvents btnmaxlb_left As System.Windows.Forms.Button
    Friend WithEvents btndoc_down As System.Windows.Forms.Button
    Friend WithEvents btndoc_up As System.Windows.Forms.Button
    Friend WithEvents btnminlb_right As System.Windows.Forms.Button

End Class
