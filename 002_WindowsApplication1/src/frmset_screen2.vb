' Edits the settings for a second display: whether it is shown, two numeric values held in spin
' boxes, a picture folder, a dynamic or fixed picture mode with its fixed picture file, a grid
' display flag and a grid width addition. Load copies the shared LOC_ variables into the controls,
' and Save copies them back before calling write_gsxx. Flags are stored as 1 or 0, and the mode is
' stored as the text "动态" or "固定".
Option Compare Text
Public Class frmset_screen2
    Private Sub frmset_pay_wx_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Any nonzero stored value ticks the box.
        chkscreen2_disp.Checked = IIf(LOC_Int_Screen2_Disp = 0, False, True)
        ' The value is clamped before it is assigned, because setting Value outside
        ' Minimum..Maximum throws. The clamped number is also written back to the shared variable.
        ' For example, with a Maximum of 60 a stored 100 becomes 60.
        If LOC_Int_Screen2_formJqToDispGG > NUD_Screen2_formJqToDispGG.Maximum Then LOC_Int_Screen2_formJqToDispGG = NUD_Screen2_formJqToDispGG.Maximum
        If LOC_Int_Screen2_formJqToDispGG < NUD_Screen2_formJqToDispGG.Minimum Then LOC_Int_Screen2_formJqToDispGG = NUD_Screen2_formJqToDispGG.Minimum
        NUD_Screen2_formJqToDispGG.Value = LOC_Int_Screen2_formJqToDispGG
        If LOC_Int_Screen2_GGPicDispSPEED > NUDScreen2_GGPicDispSPEED.Maximum Then LOC_Int_Screen2_GGPicDispSPEED = NUDScreen2_GGPicDispSPEED.Maximum
        If LOC_Int_Screen2_GGPicDispSPEED < NUDScreen2_GGPicDispSPEED.Minimum Then LOC_Int_Screen2_GGPicDispSPEED = NUDScreen2_GGPicDispSPEED.Minimum
        NUDScreen2_GGPicDispSPEED.Value = LOC_Int_Screen2_GGPicDispSPEED
        txtScreen2_picpath.Text = LOC_Str_Screen2_picpath
        ' Any value other than "动态", including an empty one, selects fixed mode.
        If LOC_Str_Screen2_Pic_Disp_Mode = "动态" Then optdtdisp.Checked = True Else optgzdisp.Checked = True
        txtgzpicfilename.Text = LOC_Str_Screen2_Pic_Disp_gz_picfilename
        chkScreen2_dgv_dispmode_jj.Checked = IIf(LOC_Int_Screen2_dgv_dispmode_jj = 0, False, True)
        nudLOC_Int_Screen2_dgv_width_add.Value = LOC_Int_Screen2_dgv_width_add
    End Sub

    Private Sub Btnsave_Click(sender As System.Object, e As System.EventArgs) Handles Btnsave.Click
        Save()
        ' The message appears without checking whether write_gsxx succeeded.
        MessageBox.Show("保存成功！")       ' 创建一个消息对话框
    End Sub
    Private Sub Save()
        ''副屏显示
        LOC_Int_Screen2_Disp = IIf(chkscreen2_disp.Checked, 1, 0)
        LOC_Int_Screen2_formJqToDispGG = NUD_Screen2_formJqToDispGG.Value
        LOC_Int_Screen2_GGPicDispSPEED = NUDScreen2_GGPicDispSPEED.Value
        LOC_Str_Screen2_picpath = txtScreen2_picpath.Text
        ' Only these two mode strings are ever written.
        If optdtdisp.Checked Then LOC_Str_Screen2_Pic_Disp_Mode = "动态" Else LOC_Str_Screen2_Pic_Disp_Mode = "固定"
        LOC_Str_Screen2_Pic_Disp_gz_picfilename = txtgzpicfilename.Text
        LOC_Int_Screen2_dgv_dispmode_jj = IIf(chkScreen2_dgv_dispmode_jj.Checked, 1, 0)
        LOC_Int_Screen2_dgv_width_add = nudLOC_Int_Screen2_dgv_width_add.Value

        ' This runs last, so every field above has already been updated when it is called.
        write_gsxx()
    End Sub

    Private Sub BtnSelectFile_Click(sender As System.Object, e As System.EventArgs) Handles BtnSelectFile.Click
        Dim foldDlg As FolderBrowserDialog = New FolderBrowserDialog
        Dim r As Integer
        r = foldDlg.ShowDialog()        '    以  对话框方式显示
        foldDlg.Dispose()               '     清除对话框
        ' On cancel, the textbox keeps its previous path.
        If r = System.Windows.Forms.DialogResult.OK Then    '    如果选择了文件夹（按确定）
            txtScreen2_picpath.Text = foldDlg.SelectedPath    '   记录文件夹路径
        Else
            Exit Sub
        End If
    End Sub

    Private Sub btntest_Click(sender As System.Object, e As System.EventArgs)
        ' This saves without showing the confirmation message.
        Save()
    End Sub

    Private Sub btnhelp_Click(sender As System.Object, e As System.EventArgs) Handles btnhelp.Click
        MyProg.Show_Help("双屏收银机")
    End Sub

    Private Sub BtnSelectpicFile_Click(sender As System.Object, e As System.EventArgs) Handles BtnSelectpicFile.Click
        Using OFDlg As New OpenFileDialog()
            OFDlg.InitialDirectory = LOC_Str_default_File_Path  '初始目录
            ' Only these four image extensions are offered.
            OFDlg.Filter = "图片文件|*.jpg;*.bmp;*.gif;*.png"  '限制文件类型
            OFDlg.FilterIndex = 1            '    缺省类型索引

            '   如果不选择图片，按取消按钮，则返回
            If OFDlg.ShowDialog() <> DialogResult.OK Then
                Exit Sub
            Else
                txtgzpicfilename.Text = OFDlg.FileName
            End If
        End Using

    End Sub

    Private Sub btnsetdgv_Click(sender As Object, e As EventArgs) Handles btnsetdgv.Click
        ' Builds a frmqt instance and passes it with True to Disp_Screen2. Nothing here waits for
        ' or reads back a result.
        Dim frmqt1 As New frmqt(True)
        Screen2.MdlScreen2.Disp_Screen2(frmqt1, True)
    End Sub

End Class
