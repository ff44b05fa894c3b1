Option Compare Text

Partial Class UC_input_key
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents 从报损单导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 从报溢单导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 从转仓单导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents 录入相同商品的处理方式ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 进行提示并选择处理方式ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 新增一行ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 数量累加在相同商品上ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 用新录入的数量覆盖相同商品的数量ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 跳过相同的商品不添加商品ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 优先使用记忆的上次进货折扣ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 从调拨单导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 按条件筛选导入商品ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Pansp As System.Windows.Forms.Panel
    Friend WithEvents Panrow1 As System.Windows.Forms.Panel
    Friend WithEvents Panrow2 As System.Windows.Forms.Panel
    Friend WithEvents Panthsl As System.Windows.Forms.Panel
    Friend WithEvents 查看商品ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lbspxx As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Panbzbh As System.Windows.Forms.Panel
    Friend WithEvents txtbzbh As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Line包号ToolStripMenuItem As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents 包号ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 序列号要求录入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 序列号不录入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 日期所有商品都录入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 日期只有商品的保质期不为0的才显示录入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 日期不录入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 包号要求录入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 包号不录入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 折扣录入方式ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 折扣录入方式单价方式ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 折扣录入方式折扣方式ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 从图书预订单导入ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Panrowspxx As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents lbmc As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbtxm As System.Windows.Forms.Label
    Friend WithEvents Label433 As System.Windows.Forms.Label
    Friend WithEvents lbkc As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lbdj As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbzhjh As System.Windows.Forms.Label
    Friend WithEvents lbzhjh1 As System.Windows.Forms.Label
    Friend WithEvents lbjhzk As System.Windows.Forms.Label
    Friend WithEvents lbjhzk1 As System.Windows.Forms.Label
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
End Class
