Option Compare Text
Imports WindowsApplication1.OffLineSale.Mdl_断网销售

''' <summary>
''' 断网销售设置: whether and how the station sells while the server can't be reached, and how it
''' downloads and uploads; saved with the other settings by write_gsxx and read back by read_gsxx.
''' </summary>
Public Class FrmSet_OffLineSale

    ''' <summary>
    ''' Copies the saved settings into the controls, turning each 1/0 flag into a checkbox state.
    ''' </summary>
    Private Sub FrmSet_OffLineSale_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        chkuse.Checked = (LOC_Int_OffLineSale_Use = 1)
        chkmust.Checked = (LOC_Int_OffLineSale_Must = 1)
        ' Stored indexes are clamped to the list, so an out-of-range value selects the nearest
        ' end. For example, 5 with three items selects index 2, and -1 selects 0.
        cmbdown_frequency.SelectedIndex = Math.Min(Math.Max(LOC_Int_OffLineSale_Down_frequency, 0), cmbdown_frequency.Items.Count - 1)
        cmbupload_exit.SelectedIndex = Math.Min(Math.Max(LOC_Int_OffLineSale_Upload_Mode_ExitSystem, 0), cmbupload_exit.Items.Count - 1)
        cmbupload_sleep.SelectedIndex = Math.Min(Math.Max(LOC_Int_OffLineSale_Upload_Mode_Sleep, 0), cmbupload_sleep.Items.Count - 1)
        ' NumericUpDown throws when Value falls outside Minimum..Maximum, so the stored time is
        ' clamped first.
        nudsleep_time.Value = Math.Min(Math.Max(LOC_Int_OffLineSale_Upload_Mode_Sleep_Time, nudsleep_time.Minimum), nudsleep_time.Maximum)
        cmbdown_mode.Text = LOC_Str_Offline_Down_Mode
        chkdown_pic.Checked = (LOC_Int_Offline_Down_info_pic = 1)
        chkdown_kcsl.Checked = (LOC_Int_Offline_Down_info_kcsl = 1)
    End Sub

    ''' <summary>
    ''' Writes each control back to its global, checkboxes as 1 or 0 and combos as their selected
    ''' position. Reordering a combo's items therefore changes what an already saved value means.
    ''' </summary>
    Private Sub Btnsave_Click(sender As System.Object, e As System.EventArgs) Handles Btnsave.Click
        LOC_Int_OffLineSale_Use = IIf(chkuse.Checked, 1, 0)
        LOC_Int_OffLineSale_Must = IIf(chkmust.Checked, 1, 0)
        LOC_Int_OffLineSale_Down_frequency = cmbdown_frequency.SelectedIndex
        LOC_Int_OffLineSale_Upload_Mode_ExitSystem = cmbupload_exit.SelectedIndex
        LOC_Int_OffLineSale_Upload_Mode_Sleep = cmbupload_sleep.SelectedIndex
        LOC_Int_OffLineSale_Upload_Mode_Sleep_Time = nudsleep_time.Value
        LOC_Str_Offline_Down_Mode = cmbdown_mode.Text
        LOC_Int_Offline_Down_info_pic = IIf(chkdown_pic.Checked, 1, 0)
        LOC_Int_Offline_Down_info_kcsl = IIf(chkdown_kcsl.Checked, 1, 0)
        ' Runs only after every global above is assigned, because it saves their current values.
        write_gsxx()
        MessageBox.Show("保存成功！")
    End Sub

End Class
