<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmhyxx_find
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Btnclose As System.Windows.Forms.Button
    Friend WithEvents BtnPrn As System.Windows.Forms.Button
    Friend WithEvents panmain As System.Windows.Forms.Panel
    Friend WithEvents LBmain As System.Windows.Forms.Label
    Friend WithEvents BtnDgvSet As System.Windows.Forms.Button
    Friend WithEvents BtnSelect_Hy_2 As System.Windows.Forms.Button
    Friend WithEvents BtnSelect_Hy_1 As System.Windows.Forms.Button
    Friend WithEvents BtnDel As System.Windows.Forms.Button
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents BtnLook As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents BtnFind As System.Windows.Forms.Button
    Friend WithEvents DGV As System.Windows.Forms.DataGridView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents TVLB As System.Windows.Forms.TreeView
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents PanTv As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Pan_btn As System.Windows.Forms.Panel
    Friend WithEvents Pan_find As System.Windows.Forms.Panel
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents NUDsr_day_start As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents NUDsr_month_start As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtzjh As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txthykh As System.Windows.Forms.TextBox
    Friend WithEvents CmbLb As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TxTxm As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtdz As System.Windows.Forms.TextBox
    Friend WithEvents txtdh As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtsj As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkfindsr As System.Windows.Forms.CheckBox
    Friend WithEvents chkcreat_rq As System.Windows.Forms.CheckBox
    Friend WithEvents DTPcreat_rq1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DTPcreat_rq2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkjfint As System.Windows.Forms.CheckBox
    Friend WithEvents btnadd_mult As System.Windows.Forms.Button
    Friend WithEvents btntool As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStripTool As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents 批量更改折扣ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 批量更改类别ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 批理更改状态ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 批量使用积分ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 批量增加积分ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 批量撤消使用积分ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 导入导出ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 从excel文件导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 从mdb文件导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 导出为mdb文件ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 导出为excel文件ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 批量使用积分积分全部置0ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NUDsr_month_end As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents NUDsr_day_end As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents 批量修改允许消费上限ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Pan_state As System.Windows.Forms.Panel
    Friend WithEvents cmbstate_tzje As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbstate_sjye As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmbstate_lsqkwf As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbstate_knye As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmbstate_sykyed As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmbstate_xg As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmbstate_yh As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cmbstate_stop As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents btnstate As System.Windows.Forms.Button
    Friend WithEvents cmbstate_pass As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cmbpass_check_mode As System.Windows.Forms.ComboBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents 批量充值ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents cmbdisp_mode As System.Windows.Forms.ComboBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents 补卡换卡ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbstorename As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents 批量更改所属门店ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbwxhy As System.Windows.Forms.ComboBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents NUDwxf_out_day As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkwxf_out_day As System.Windows.Forms.CheckBox
    Friend WithEvents txttjr As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents 批量充值_从excel导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbstate_zfbfb As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents 批量更改消费设置ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents cmbfwh_openid As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents 批量更改会员的限购商品ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmbbj As System.Windows.Forms.ComboBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents cmbnj As System.Windows.Forms.ComboBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents cmbxx As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents lbrqlx_yinl_text As System.Windows.Forms.Label
    Friend WithEvents 批量更改年级ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents nudknyefw1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkknyefw As System.Windows.Forms.CheckBox
    Friend WithEvents nudknyefw2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents nudkyjffw1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkkyjffw As System.Windows.Forms.CheckBox
    Friend WithEvents nudkyjffw2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents 批量更改推荐人ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 批量更改会员卡号ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
