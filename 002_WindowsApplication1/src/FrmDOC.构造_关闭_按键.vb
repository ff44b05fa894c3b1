' Sets up the goods document form, saves its window size when it closes, and maps function keys to
' its buttons and menu items. The constructor stores the source id, clear flag and barcode text
' passed by the caller. It enables the save-as-formal button only when the current employee passes
' the permission check, and shows the allowed discount range. Each function key runs the same
' handler as its button or menu item, but only while that control is enabled.
Partial Public Class FrmDOC
    Inherits System.Windows.Forms.Form

#Region "Local 变量 定义"

    Dim SqlStr As New System.Text.StringBuilder

    Dim Dt As New DataTable

    Dim Item_Type As String = "商品"

    Public SP As New Class_SP

    Dim _Sou_bkid As Long = 0
    Dim _Clear_Val_Flag As Boolean = False
    Dim Work_State_str As String = ""
    Dim ShowTxm As String = ""

#End Region
    Sub New(ByVal Bkid As Long, ByVal Clear_Val_Flag As Boolean, ByVal _Showtxm As String)
        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' The permission name is checked with False and an empty string, and the result alone
        ' decides whether the button is enabled.
        BtnChg_kc.Enabled = MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("库存盘点_存为正式单", False, "")

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        _Sou_bkid = Bkid
        _Clear_Val_Flag = Clear_Val_Flag

        ' The upper bound comes from LOA_Sng_Zk_Max_Val with two decimals, so a value of 1 shows
        ' "折扣:0-1.00".
        LbReadme_Zk.Text = "折扣:0-" & LOA_Sng_Zk_Max_Val.ToString("0.00") & " 如0.9是指90%  9折"
        ShowTxm = _Showtxm
    End Sub
    Private Sub FrmDOC_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        '-------------------
        If Me.WindowState = FormWindowState.Minimized Then
            ' A minimized form skips saving and leaves the stored size as it was.
            Exit Sub
        End If
        Dim LastWidth As Integer = LOC_Int_doc_windows_size_width
        Dim LastHeight As Integer = LOC_Int_doc_windows_size_height
        If Me.WindowState = FormWindowState.Maximized Then
            ' -1 marks a maximized window instead of a pixel size.
            LOC_Int_doc_windows_size_width = -1
            LOC_Int_doc_windows_size_height = -1
        Else
            LOC_Int_doc_windows_size_width = Me.Width
            ' Sizes are held to at least 840 by 630, so a 700 by 500 window saves 840 by 630.
            If LOC_Int_doc_windows_size_width < 840 Then LOC_Int_doc_windows_size_width = 840
            LOC_Int_doc_windows_size_height = Me.Height
            If LOC_Int_doc_windows_size_height < 630 Then LOC_Int_doc_windows_size_height = 630
        End If
        ' A setting is written only when it differs from the value read at the start of closing.
        If LastWidth <> LOC_Int_doc_windows_size_width Then
            write_gsxx_simp_para("商品档案窗口尺寸_宽", CStr(LOC_Int_doc_windows_size_width))
        End If
        If LastHeight <> LOC_Int_doc_windows_size_height Then
            write_gsxx_simp_para("商品档案窗口尺寸_高", CStr(LOC_Int_doc_windows_size_height))
        End If

        '----------------------------------------------
    End Sub

    Private Sub FrmDOC_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Select Case e.KeyCode
            ' GetHashCode on an enum value gives its integer code, which is compared with
            ' e.KeyCode.
            Case Keys.F1.GetHashCode
                If TxtTxm.Enabled = True And TxtTxm.Visible = True Then
                    TxtTxm.Focus()
                End If
            Case Keys.F2.GetHashCode
                If BtnSelect_spbh.Enabled = True And BtnSelect_spbh.Visible = True Then
                    ' The handler receives Nothing as its event arguments.
                    BtnSelect_spbh_Click(Me, Nothing)
                End If
            Case Keys.F3.GetHashCode
                If 一品多码F3ToolStripMenuItem.Enabled = True Then
                    一品多码F3ToolStripMenuItem_Click(Me, Nothing)
                End If
            Case Keys.F4.GetHashCode
                If BtnLb_GEt.Visible = True And BtnLb_GEt.Enabled = True Then
                    BtnLb_GEt_Click(Me, Nothing)
                End If
            Case Keys.F8.GetHashCode
                If 获取最新商品编码依据自动创建规则ToolStripMenuItem.Enabled = True Then
                    获取最新商品编码依据自动创建规则_click(Me, Nothing)
                End If
            Case Keys.F10.GetHashCode
                If DGVfzb.Visible = True Then
                    DGVfzb.Focus()
                End If
            Case Keys.F6.GetHashCode
                If 将条码框内录入的12位编码计算出第13位校验码ToolStripMenuItem.Enabled = True Then
                    将条码框内录入的12位编码计算出第13位校验码ToolStripMenuItem_Click(Me, Nothing)
                End If

        End Select

    End Sub


End Class
