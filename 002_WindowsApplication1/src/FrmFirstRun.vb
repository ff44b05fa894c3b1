' Case-insensitive string comparison holds for the whole file. A first-run form whose buttons each
' open another settings, lookup, help or about window. Most handlers create the target form, give
' up if it is already disposed, then show it modally and dispose it once it returns. The two
' frmset handlers instead show it modelessly and then pick a page with Set_CurFrm.
Option Compare Text
Public Class FrmFirstRun

    Private Sub BtnHelp_StoreName_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHelp_StoreName.Click
        Show_Help("门店说明")
    End Sub

    Private Sub btnset_ls_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnset_ls.Click
        Dim Myfrm As New frmset
        If Myfrm Is Nothing OrElse Myfrm.IsDisposed Then Exit Sub
        ' Show returns at once, so the form is left open and not disposed here; Set_CurFrm runs
        ' after it is shown.
        Myfrm.Show()
        Myfrm.Set_CurFrm(Myfrm.btnls)
    End Sub
    Private Sub btnset_OfflineSale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnset_OfflineSale.Click
        Dim Myfrm As New frmset
        If Myfrm Is Nothing OrElse Myfrm.IsDisposed Then Exit Sub
        Myfrm.Show()
        Myfrm.Set_CurFrm(Myfrm.BtnOfflineSale)
    End Sub


    Private Sub btnsetgsxx_info_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsetgsxx_info.Click
        Dim MyFrm As New FrmSet_gsxx(True)
        If MyFrm Is Nothing OrElse MyFrm.IsDisposed Then Exit Sub
        ' Both panels are hidden and the form shrinks by their heights, so no blank area remains:
        ' with panels of 40 and 30 on a 300-high form, it becomes 230.
        MyFrm.PanJQBH.Visible = False
        MyFrm.PanDbType.Visible = False
        MyFrm.Height = MyFrm.Height - MyFrm.PanJQBH.Height - MyFrm.PanDbType.Height
        MyFrm.ShowDialog()
        MyFrm.Dispose()
    End Sub
    Private Sub btnsetgsxx_db_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsetgsxx_db.Click

        Call Disp_SetGsxx_Windows("数据库", True)
    End Sub
    Private Sub btnStore_ck_jqbh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStore_ck_jqbh.Click
        Dim MyFrm As New FrmStore_Ck_Jqbh
        If MyFrm Is Nothing OrElse MyFrm.IsDisposed Then Exit Sub
        MyFrm.ShowDialog()
        MyFrm.Dispose()
    End Sub
    Private Sub btnsetgsxx_jqbh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsetgsxx_jqbh.Click
        Call Disp_SetGsxx_Windows("机器编号", True)
    End Sub
    Private Sub BtnYgxx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnYgxx.Click
        Dim MyFrm As New FrmYgxx_Find
        If MyFrm Is Nothing OrElse MyFrm.IsDisposed Then Exit Sub
        MyFrm.ShowDialog()
        MyFrm.Dispose()
    End Sub
    Private Sub Btnhelp_Firstrum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnhelp_Firstrum.Click
        Show_Help("首次使用软件")
    End Sub
    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        '关闭本窗体
        Me.Close()
    End Sub
    Private Sub BtnAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAbout.Click
        Dim ShowStoreInfo As New frmabout
        ShowStoreInfo.ShowDialog()
        ShowStoreInfo.Dispose()
    End Sub

    ''' <summary>
    ''' Read only in FormClosing, where it decides whether closing this form ends the whole program.
    ''' </summary>
    Public Close_Exit_System_Flag As Boolean = False '关闭窗体时，关闭整个系统的标志

    Private Sub FrmFirstRun_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If Me.Close_Exit_System_Flag = True Then
            ' Answering No cancels the close, and the program keeps running.
            If MessageBox.Show("您确认完成操作了吗？", "提示", MessageBoxButtons.YesNo) = DialogResult.No Then
                e.Cancel = True
                Exit Sub
            End If
            ' This flag is cleared before End, which stops the whole program at that point.
            Close_Window_Prompt_Flag = False '让销售窗体直接关闭，而不进行提示
            End
        End If
    End Sub
    Private Sub btnreadme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnreadme.Click
        Show_Help("商品库使用说明")
    End Sub

    ''' <summary>
    ''' SetIcon runs after InitializeComponent, so it acts on a fully built form.
    ''' </summary>
    Public Sub New()

        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        SetIcon(Me)
    End Sub
End Class
