' Lets the user set a retail promotion's schedule in one of four modes: a time range, daily,
' weekly or monthly. The constructor loads MyHD.Mdl_零售活动.Pub_HDtime into the HDtime field, fills
' the controls with disp_val, then shows the panel for the checked mode. Each change event calls
' write_val, which copies the checked mode's controls back into HDtime and rebuilds its readme
' summary for the text box. On OK the values are written again, validated by check_save, and
' assigned to Pub_HDtime. Option Compare Text makes the string comparisons in check_save text
' comparisons.
Option Compare Text
Public Class frmqt_hd_select_hdsj
    Dim HDtime As MyHD.Mdl_零售活动._HD_time
    ''' <summary>
    ''' True while disp_val fills the controls. Setting Checked or Value there raises the change
    ''' handlers, so write_val returns early instead of writing half-loaded control values back into
    ''' HDtime.
    ''' </summary>
    Dim disping_flag As Boolean = False
    Public Sub New()
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        HDtime = MyHD.Mdl_零售活动.Pub_HDtime

        disp_val()

        ' Runs after disp_val so the visible panel matches the option button that disp_val
        ' checked.
        disp_pan()
    End Sub

    '显示输入框
    Private Sub disp_pan()
        ' Visibility follows each option button, so only panels of checked modes are shown.
        pansjfw.Visible = optsjfw.Checked
        panday.Visible = optday.Checked
        panweek.Visible = optweek.Checked
        panmonth.Visible = optmonth.Checked
    End Sub
    Private Sub disp_val()
        Me.disping_flag = True
        ' The controls of all four modes are loaded whatever hdzxtype is, so switching modes later
        ' shows the stored values for that mode; only the option button depends on hdzxtype.
        If HDtime.hdzxtype = Mdl_全局变量.HD_time_type.sjfw Then
            optsjfw.Checked = True
        End If
        DTPsjfw_sj_start.Value = HDtime.sjfw_sj_start
        DTPsjfw_sj_end.Value = HDtime.sjfw_sj_end


        If HDtime.hdzxtype = Mdl_全局变量.HD_time_type.day Then
            optday.Checked = True
        End If
        dtpday_cxrq_start.Value = HDtime.day_cxrq_start
        dtpday_cxrq_end.Value = HDtime.day_cxrq_end
        dtpday_mtsj_start.Value = HDtime.day_mtsj_start
        dtpday_mtsj_end.Value = HDtime.day_mtsj_end

        If HDtime.hdzxtype = Mdl_全局变量.HD_time_type.week Then
            optweek.Checked = True
        End If
        dtpweek_cxrq_start.Value = HDtime.week_cxrq_start
        dtpweek_cxrq_end.Value = HDtime.week_cxrq_end
        ' week_num holds day numbers joined by commas, as write_val builds it, and each digit
        ' found ticks its box. Boxes are only ticked here, never cleared.
        If HDtime.week_num.IndexOf("1") >= 0 Then
            chkweek_1.Checked = True
        End If
        If HDtime.week_num.IndexOf("2") >= 0 Then
            chkweek_2.Checked = True
        End If
        If HDtime.week_num.IndexOf("3") >= 0 Then
            chkweek_3.Checked = True
        End If
        If HDtime.week_num.IndexOf("4") >= 0 Then
            chkweek_4.Checked = True
        End If
        If HDtime.week_num.IndexOf("5") >= 0 Then
            chkweek_5.Checked = True
        End If
        If HDtime.week_num.IndexOf("6") >= 0 Then
            chkweek_6.Checked = True
        End If
        If HDtime.week_num.IndexOf("7") >= 0 Then
            chkweek_7.Checked = True
        End If
        dtpweek_mtsj_start.Value = HDtime.week_mtsj_start
        dtpweek_mtsj_end.Value = HDtime.week_mtsj_end

        If HDtime.hdzxtype = Mdl_全局变量.HD_time_type.month Then
            optmonth.Checked = True
        End If
        dtpmonth_cxrq_start.Value = HDtime.month_cxrq_start
        dtpmonth_cxrq_end.Value = HDtime.month_cxrq_end
        nummonth_zxrq_start.Value = HDtime.month_zxrq_start
        nummonth_zxrq_end.Value = HDtime.month_zxrq_end
        dtpmonth_mtsj_start.Value = HDtime.month_mtsj_start
        dtpmonth_mtsj_end.Value = HDtime.month_mtsj_end

        ' The stored readme is shown as is; it is regenerated only when write_val runs.
        txtreadme.Text = HDtime.readme
        Me.disping_flag = False
    End Sub
    Private Sub write_val()
        If Me.disping_flag = True Then Exit Sub
        ' Only the checked mode's fields are overwritten, and the other modes keep their loaded
        ' values. If several options were checked, hdzxtype ends up as the last one tested.
        If optsjfw.Checked = True Then
            HDtime.hdzxtype = Mdl_全局变量.HD_time_type.sjfw
            HDtime.sjfw_sj_start = DTPsjfw_sj_start.Value
            HDtime.sjfw_sj_end = DTPsjfw_sj_end.Value
        End If
        If optday.Checked = True Then
            HDtime.hdzxtype = Mdl_全局变量.HD_time_type.day
            ' Only the date part is kept: the picker's date is formatted with OC_format_Date and a
            ' fixed time is appended. A date picked at 14:20 becomes that day at 00:00:01, and the
            ' end date becomes 23:59:59 of its day.
            HDtime.day_cxrq_start = CDate(dtpday_cxrq_start.Value.ToString(Mdl_全局变量.OC_format_Date) + " 00:00:01")
            HDtime.day_cxrq_end = CDate(dtpday_cxrq_end.Value.ToString(Mdl_全局变量.OC_format_Date) + " 23:59:59")
            HDtime.day_mtsj_start = dtpday_mtsj_start.Value
            HDtime.day_mtsj_end = dtpday_mtsj_end.Value
        End If
        If optweek.Checked = True Then
            HDtime.hdzxtype = Mdl_全局变量.HD_time_type.week
            HDtime.week_cxrq_start = CDate(dtpweek_cxrq_start.Value.ToString(Mdl_全局变量.OC_format_Date) + " 00:00:01")
            HDtime.week_cxrq_end = CDate(dtpweek_cxrq_end.Value.ToString(Mdl_全局变量.OC_format_Date) + " 23:59:59")
            ' Rebuilt from scratch: ticking 1, 3 and 5 gives "1,3,5," and the Trim below leaves
            ' "1,3,5". With no box ticked it stays empty, which check_save rejects.
            HDtime.week_num = ""
            If chkweek_1.Checked = True Then
                HDtime.week_num = HDtime.week_num + "1,"
            End If
            If chkweek_2.Checked = True Then
                HDtime.week_num = HDtime.week_num + "2,"
            End If
            If chkweek_3.Checked = True Then
                HDtime.week_num = HDtime.week_num + "3,"
            End If
            If chkweek_4.Checked = True Then
                HDtime.week_num = HDtime.week_num + "4,"
            End If
            If chkweek_5.Checked = True Then
                HDtime.week_num = HDtime.week_num + "5,"
            End If
            If chkweek_6.Checked = True Then
                HDtime.week_num = HDtime.week_num + "6,"
            End If
            If chkweek_7.Checked = True Then
                HDtime.week_num = HDtime.week_num + "7,"
            End If
            HDtime.week_num = HDtime.week_num.Trim(",")
            HDtime.week_mtsj_start = dtpweek_mtsj_start.Value
            HDtime.week_mtsj_end = dtpweek_mtsj_end.Value
        End If
        If optmonth.Checked = True Then
            HDtime.hdzxtype = Mdl_全局变量.HD_time_type.month
            HDtime.month_cxrq_start = CDate(dtpmonth_cxrq_start.Value.ToString(Mdl_全局变量.OC_format_Date) + " 00:00:01")
            HDtime.month_cxrq_end = CDate(dtpmonth_cxrq_end.Value.ToString(Mdl_全局变量.OC_format_Date) + " 23:59:59")
            ' CInt rounds the NumericUpDown Decimal values to whole day-of-month numbers.
            HDtime.month_zxrq_start = CInt(nummonth_zxrq_start.Value)
            HDtime.month_zxrq_end = CInt(nummonth_zxrq_end.Value)
            HDtime.month_mtsj_start = dtpmonth_mtsj_start.Value
            HDtime.month_mtsj_end = dtpmonth_mtsj_end.Value
        End If

        ' Regenerated from the updated HDtime on every call, so the handlers can show a summary of
        ' the current inputs.
        HDtime.readme = MyHD.Mdl_零售活动.Hdtime_creat_readme(HDtime)

    End Sub
    ''' <summary>
    ''' Shared by all four option buttons: it refreshes panel visibility, then writes the values and
    ''' shows the new summary. Moving the check from one button to another raises this once per
    ''' button.
    ''' </summary>
    Private Sub optday_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optweek.CheckedChanged, optsjfw.CheckedChanged, optmonth.CheckedChanged, optday.CheckedChanged
        Call disp_pan()
        write_val()
        txtreadme.Text = HDtime.readme
    End Sub
    ''' <summary>
    ''' Shared by all fourteen date and time pickers of the four modes.
    ''' </summary>
    Private Sub DTPsjfw_sj_start_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpmonth_mtsj_start.ValueChanged, dtpmonth_mtsj_end.ValueChanged, dtpmonth_cxrq_start.ValueChanged, dtpmonth_cxrq_end.ValueChanged, dtpweek_mtsj_start.ValueChanged, dtpweek_mtsj_end.ValueChanged, dtpweek_cxrq_start.ValueChanged, dtpweek_cxrq_end.ValueChanged, dtpday_mtsj_start.ValueChanged, dtpday_mtsj_end.ValueChanged, DTPsjfw_sj_start.ValueChanged, DTPsjfw_sj_end.ValueChanged, dtpday_cxrq_start.ValueChanged, dtpday_cxrq_end.ValueChanged
        write_val()
        txtreadme.Text = HDtime.readme
    End Sub
    Private Sub numday_jg_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nummonth_zxrq_end.ValueChanged, nummonth_zxrq_start.ValueChanged
        write_val()
        txtreadme.Text = HDtime.readme
    End Sub
    Private Sub chkweek_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkweek_7.CheckedChanged, chkweek_6.CheckedChanged, chkweek_5.CheckedChanged, chkweek_4.CheckedChanged, chkweek_3.CheckedChanged, chkweek_2.CheckedChanged, chkweek_1.CheckedChanged
        write_val()
        txtreadme.Text = HDtime.readme
    End Sub
    ''' <summary>
    ''' Checks only the fields of the current hdzxtype. At the first broken rule it shows a message
    ''' and returns False.
    ''' </summary>
    Private Function check_save() As Boolean
        '检查需要保持的信息是否有填的
        If HDtime.hdzxtype = Mdl_全局变量.HD_time_type.sjfw Then
            If HDtime.sjfw_sj_start > HDtime.sjfw_sj_end Then
                MessageBox.Show("活动的终止时间不可以早于起始时间!")
                Return False
            End If
        End If
        If HDtime.hdzxtype = Mdl_全局变量.HD_time_type.day Then
            ' Compares formatted text rather than DateTime values, so only the date part counts.
            ' Two equal dates pass whatever times they carry.
            If HDtime.day_cxrq_start.ToString(Mdl_全局变量.OC_format_Date) > HDtime.day_cxrq_end.ToString(Mdl_全局变量.OC_format_Date) Then
                MessageBox.Show("活动持续的终止日期不可以早于起始日期!")
                Return False
            End If
            ' Only the time-of-day text is compared here, so the dates held in these pickers play
            ' no part.
            If HDtime.day_mtsj_start.ToString(Mdl_全局变量.OC_format_Time) > HDtime.day_mtsj_end.ToString(Mdl_全局变量.OC_format_Time) Then
                MessageBox.Show("活动每天启动的终止时间不可以早于起始时间!")
                Return False
            End If
        End If

        If HDtime.hdzxtype = Mdl_全局变量.HD_time_type.week Then
            If HDtime.week_cxrq_start.ToString(Mdl_全局变量.OC_format_Date) > HDtime.week_cxrq_end.ToString(Mdl_全局变量.OC_format_Date) Then
                MessageBox.Show("活动持续的终止日期不可以早于起始日期!")
                Return False
            End If
            ' Empty only when no weekday box was ticked in write_val.
            If HDtime.week_num = "" Then
                MessageBox.Show("活动每周至少需要选择一天!")
                Return False
            End If
            If HDtime.week_mtsj_start.ToString(Mdl_全局变量.OC_format_Time) > HDtime.week_mtsj_end.ToString(Mdl_全局变量.OC_format_Time) Then
                MessageBox.Show("活动每天启动的终止时间不可以早于起始时间!")
                Return False
            End If
        End If

        If HDtime.hdzxtype = Mdl_全局变量.HD_time_type.month Then
            ' Compared at year-month precision, so a start and an end in the same month always
            ' pass this test, whatever their days.
            If HDtime.month_cxrq_start.ToString(Mdl_全局变量.OC_format_yyyy_MM) > HDtime.month_cxrq_end.ToString(Mdl_全局变量.OC_format_yyyy_MM) Then
                MessageBox.Show("活动持续的终止日期不可以早于起始日期!")
                Return False
            End If
            ' A plain integer comparison: days 5 to 3 fail, 3 to 3 pass.
            If HDtime.month_zxrq_start > HDtime.month_zxrq_end Then
                MessageBox.Show("每月执行的终止日期不可以早于起始日期!")
                Return False
            End If
            If HDtime.month_mtsj_start.ToString(Mdl_全局变量.OC_format_Time) > HDtime.month_mtsj_end.ToString(Mdl_全局变量.OC_format_Time) Then
                MessageBox.Show("活动每天启动的终止时间不可以早于起始时间!")
                Return False
            End If

        End If

        Return True
    End Function
    '确定
    Private Sub btnok_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnok.Click
        ' write_val runs again so HDtime matches the controls even if no change event fired since
        ' loading; disping_flag is False by now.
        write_val()
        If Me.check_save() = False Then Exit Sub


        ' Pub_HDtime is assigned only here, after every check passes; cancelling or a failed check
        ' skips this assignment.
        MyHD.Mdl_零售活动.Pub_HDtime = HDtime

        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub
    Private Sub btncancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btncancel.Click
        ' Closes without assigning Pub_HDtime or setting DialogResult.
        Me.Close()
    End Sub
End Class
