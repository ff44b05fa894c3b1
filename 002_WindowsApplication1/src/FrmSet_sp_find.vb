' A settings dialog for product lookup, bound to shared LOC_ variables. Load copies those
' variables into the checkboxes and option buttons. OK checks that at least one search field is
' ticked, copies the controls back into the variables, then saves each one through
' write_gsxx_simp_para under a text key. It closes with OK only if every write succeeds. Cancel
' closes without writing anything.
Option Compare Text
Imports WindowsApplication1.MyProg
Public Class FrmSet_sp_find
    Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
        ' When all four field checkboxes are clear, the dialog shows a message and returns before
        ' any variable changes.
        If Not Chksh.Checked And Not chkname.Checked And Not chkpy.Checked And Not Chktxm.Checked Then
            MessageBox.Show("至少需要选中一个筛选条件！", "提示", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        ' IIf returns Object, so the flag is stored as 1 or 0, and Load turns it back into a
        ' checkbox by comparing it with 1.
        Loc_Int_First_Find_TXM_samp = IIf(chkFirst_Find_TXM_samp.Checked, 1, 0)

        LOC_Int_find_sh = Chksh.Checked
        ' A mode is 1 when the _1 option is selected and 0 otherwise; Load treats any nonzero
        ' stored mode as _1.
        If optsh_1.Checked Then
            LOC_Int_find_sh_mode = 1
        Else
            LOC_Int_find_sh_mode = 0
        End If
        LOC_Int_find_txm = Chktxm.Checked
        If opttxm_1.Checked Then
            LOC_Int_find_txm_mode = 1
        Else
            LOC_Int_find_txm_mode = 0
        End If
        LOC_Int_find_name = chkname.Checked
        If optname_1.Checked Then
            LOC_Int_find_name_mode = 1
        Else
            LOC_Int_find_name_mode = 0
        End If
        LOC_Int_find_py = chkpy.Checked
        If optpy_1.Checked Then
            LOC_Int_find_py_mode = 1
        Else
            LOC_Int_find_py_mode = 0
        End If
        LOC_Int_Find_Doc_Max_Prompt_Num = nudFind_Doc_Max_Prompt_Num.Value
        ' The variables already hold the new values here. If a write throws, keys saved earlier
        ' stay saved and the dialog stays open, because DialogResult is never set.
        Try
            Me.Cursor = Cursors.WaitCursor
            write_gsxx_simp_para("查找商品编号", LOC_Int_find_sh.ToString)
            write_gsxx_simp_para("查找商品编号_匹配模式", LOC_Int_find_sh_mode.ToString)
            write_gsxx_simp_para("查找品名", LOC_Int_find_name.ToString)
            write_gsxx_simp_para("查找品名_匹配模式", LOC_Int_find_name_mode.ToString)
            write_gsxx_simp_para("查找条形码", LOC_Int_find_txm.ToString)
            write_gsxx_simp_para("查找条形码_匹配模式", LOC_Int_find_txm_mode.ToString)
            write_gsxx_simp_para("查找名称拼音首字母", LOC_Int_find_py.ToString)
            write_gsxx_simp_para("查找名称拼音首字母_匹配模式", LOC_Int_find_py_mode.ToString)
            write_gsxx_simp_para("单据录入商品检索出的商品多于指定数量则进行提醒", LOC_Int_Find_Doc_Max_Prompt_Num.ToString)
            write_gsxx_simp_para("查找商品优先条形码", Loc_Int_First_Find_TXM_samp.ToString)
            Me.Cursor = Cursors.Default
            MessageBox.Show("保存成功！")
            ' Assigning DialogResult closes the form when it was shown modally.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show("保存失败！" & vbCrLf & ex.Message)
        End Try
    End Sub

    Private Sub FrmSet_sp_find_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chkFirst_Find_TXM_samp.Checked = IIf(Loc_Int_First_Find_TXM_samp = 1, True, False)
        Chksh.Checked = LOC_Int_find_sh
        If LOC_Int_find_sh_mode <> 0 Then
            optsh_1.Checked = True
        Else
            optsh_0.Checked = True
        End If
        Chktxm.Checked = LOC_Int_find_txm
        If LOC_Int_find_txm_mode <> 0 Then
            opttxm_1.Checked = True
        Else
            opttxm_0.Checked = True
        End If
        chkname.Checked = LOC_Int_find_name
        If LOC_Int_find_name_mode <> 0 Then
            optname_1.Checked = True
        Else
            optname_0.Checked = True
        End If
        chkpy.Checked = LOC_Int_find_py
        If LOC_Int_find_py_mode <> 0 Then
            optpy_1.Checked = True
        Else
            optpy_0.Checked = True
        End If
        ' Assigning a NumericUpDown a Value outside its Minimum..Maximum throws, so the stored
        ' number is adjusted first. Above Maximum it becomes Maximum; below Minimum it becomes
        ' 100, not Minimum.
        If LOC_Int_Find_Doc_Max_Prompt_Num > nudFind_Doc_Max_Prompt_Num.Maximum Then
            LOC_Int_Find_Doc_Max_Prompt_Num = nudFind_Doc_Max_Prompt_Num.Maximum
        End If
        If LOC_Int_Find_Doc_Max_Prompt_Num < nudFind_Doc_Max_Prompt_Num.Minimum Then
            LOC_Int_Find_Doc_Max_Prompt_Num = 100
        End If
        nudFind_Doc_Max_Prompt_Num.Value = LOC_Int_Find_Doc_Max_Prompt_Num
    End Sub

    Private Sub Btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btncancel.Click
        ' No settings are written or changed on cancel.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub

    Public Sub New()

        ' 此调用是设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
    End Sub
End Class
