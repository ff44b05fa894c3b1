Partial Class frmqt
    Inherits System.Windows.Forms.Form

    Friend WithEvents BtnRj As System.Windows.Forms.Button
    Friend WithEvents BtnSet_Wjsb As System.Windows.Forms.Button
    Friend WithEvents BtnSet_Para As System.Windows.Forms.Button
    Friend WithEvents BtnSet_Table As System.Windows.Forms.Button
    Friend WithEvents BtnIn_Sp As System.Windows.Forms.Button
    Friend WithEvents BtnLsjr_Find As System.Windows.Forms.Button
    Friend WithEvents BtnCrjjr_Find As System.Windows.Forms.Button
    Friend WithEvents BtnJbbb As System.Windows.Forms.Button
    Friend WithEvents BtnRe_Prn As System.Windows.Forms.Button
    Friend WithEvents BtnChg_Gh As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents PanInput_sp As System.Windows.Forms.Panel
    Friend WithEvents PanInput As System.Windows.Forms.Panel
    Friend WithEvents PanMain As System.Windows.Forms.Panel
    Friend WithEvents MnuDoc_Find As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuSelectHd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LBBHTM_Get_Focus As System.Windows.Forms.Label
    Friend WithEvents MnuHyk As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuChgSL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnudpzk As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnujyzk As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnudel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuqxjy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuChg_ZD_Je As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuJs_Cash As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuCj As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuRj As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuJygq As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnujytc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuOpenCash As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuRe_Prn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuChg_GH As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuLock_Screen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuComputer As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuIn_SP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuLsjr_Find As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuCrjjr_Find As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuJbbb As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuSet_Wjsb As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuSet_Para As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuSet_Table As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtnAddHy As System.Windows.Forms.Button
    Friend WithEvents MnuAddHy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip_In_Sp As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 从txt文件导入ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem

    Friend WithEvents 从Excel文件导入ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
End Class
