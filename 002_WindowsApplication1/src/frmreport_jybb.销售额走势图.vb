' Option Compare Text makes string comparisons such as the check against "所有门店" ignore case. The
' code totals retail sales, wholesale sales, gross profit and purchases over date ranges for the
' form's picture view, and draws a daily sales trend chart. The two Get helpers run SUM queries on
' the header tables and return totals through ByRef parameters; Tj_pic_Cg calls the purchase
' helper for three ranges and fills labels. Tj_Chart queries day by day into a DataTable bound to
' DGV, then Disp_Data rebuilds Chart1 from the grid's rows. The option-button handler switches
' panels and reruns BtnFind_Click, and the Shown handler does the same before clearing
' first_open_flag.
Option Compare Text

Imports System.Windows.Forms.DataVisualization.Charting
Imports WindowsApplication1.MyProg
Imports WindowsApplication1.OEM_NORLEREL

Partial Public Class frmreport_jybb
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Adds the retail total only when chkpic_LS is checked and the wholesale total only when
    ''' chkpic_pf is checked, summing both into one amount and one profit figure. If neither box is
    ''' checked, both results are 0. The store filter is skipped when the combo is empty or reads
    ''' "所有门店".
    ''' </summary>
    Private Sub Tj_pic_GetXsje_Xsml(ByVal Srq As DateTime, ByVal Erq As DateTime, ByRef RetJe As Decimal, ByRef RetMl As Decimal)
        Dim strsql As String = ""
        Dim dr As OleDb.OleDbDataReader = Nothing
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            Dim TmpJE As Decimal = 0 '金额
            Dim TmpMLJE As Decimal = 0 '毛利金额

            If chkpic_LS.Checked Then
                strsql = "select   sum(合计金额) as 合计金额,sum(合计毛利金额) as 合计毛利金额  from 零售总表 "
                strsql = strsql & " where [日期] between ###" & Srq.ToString(OC_format_DateTime) & "### and ###" & Erq.ToString(OC_format_DateTime) & "###"
                If cmbStoreName.Text = "" Or cmbStoreName.Text = "所有门店" Then
                Else
                    ' Single quotes in the store name are doubled so the name stays one SQL
                    ' literal, e.g. A'B becomes A''B.
                    strsql = strsql & " and  门店名称='" & Replace(cmbStoreName.Text, "'", "''") & "'"
                End If
                If Not IsNothing(dr) Then dr.Close()
                CNmain.RunSql(strsql, dr)
                ' A SUM with no matching rows still returns one row holding a database null, so
                ' the conversion helper receives that value rather than finding no row.
                If dr.HasRows Then
                    dr.Read()
                    TmpJE = TmpJE + OC_DbFiledVal_Ret_DecimalVal(dr("合计金额"))
                    TmpMLJE = TmpMLJE + OC_DbFiledVal_Ret_DecimalVal(dr("合计毛利金额"))
                End If
            End If


            If chkpic_pf.Checked Then
                ' Wholesale sums 合计实洋 but aliases it 合计金额, so both queries are read through the
                ' same column name.
                strsql = "select   sum(合计实洋) as 合计金额,sum(合计毛利金额) as 合计毛利金额  from 批发总表 "
                strsql = strsql & " where [日期] between ###" & Srq.ToString(OC_format_DateTime) & "### and ###" & Erq.ToString(OC_format_DateTime) & "###"
                If cmbStoreName.Text = "" Or cmbStoreName.Text = "所有门店" Then
                Else
                    strsql = strsql & " and  门店名称='" & Replace(cmbStoreName.Text, "'", "''") & "'"
                End If
                ' Only wholesale records marked 有效 in 作废 are counted; the retail query has no such
                ' filter.
                strsql = strsql & " and 作废='有效'"
                ' The retail reader is still open on dr at this point and must be closed before dr
                ' is reused.
                If Not IsNothing(dr) Then dr.Close()
                CNmain.RunSql(strsql, dr)
                If dr.HasRows Then
                    dr.Read()
                    TmpJE = TmpJE + OC_DbFiledVal_Ret_DecimalVal(dr("合计金额"))
                    TmpMLJE = TmpMLJE + OC_DbFiledVal_Ret_DecimalVal(dr("合计毛利金额"))
                End If

            End If

            ' The ByRef results are written after both queries succeed. After an error they are
            ' set to 0.
            RetJe = TmpJE
            RetMl = TmpMLJE
        Catch ex As Exception
            ' On any error both totals become 0 and a message box is shown, so a caller sees 0
            ' with no other sign of failure.
            RetJe = 0
            RetMl = 0
            MsgBox("统计销售金额,毛利出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            ' Runs on both paths, so the reader is closed and the cursor restored even after an
            ' exception.
            If Not IsNothing(dr) Then dr.Close()
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub
    ''' <summary>
    ''' Fills three labels with purchase totals: the current week up to now, the current month up to
    ''' now, and the three whole calendar months before the current one. The labels are blanked
    ''' first, so an error partway leaves the later ones empty.
    ''' </summary>
    Private Sub Tj_pic_Cg()
        Dim strsql As String = ""
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            Dim Srq As DateTime, Erq As DateTime
            Dim CurType As Integer = -1
            lbcgje_bz.Text = "" '设置其初始值
            lbcgje_by.Text = "" '设置其初始值
            lbcgje_3y.Text = "" '设置其初始值
            Srq = Now()
            Erq = Now()

            Dim TmpJE As Decimal = 0 '金额
            Srq = Get_CurWeek_First_DateTime()
            Erq = Now()
            Tj_pic_GetCgje(Srq, Erq, TmpJE)
            lbcgje_bz.Text = TmpJE.ToString(LOA_Str_dj_xsd)

            Srq = Get_CurMonth_First_DateAndTime()
            Erq = Now()
            ' TmpJE can be reused because Tj_pic_GetCgje overwrites it on both success and error,
            ' so nothing carries over between ranges.
            Tj_pic_GetCgje(Srq, Erq, TmpJE)
            lbcgje_by.Text = TmpJE.ToString(LOA_Str_dj_xsd)

            ' Takes the month three back and starts at its first day, 00:00:01; if today is in May
            ' this gives the first of February.
            Srq = CDate(Today.AddMonths(-3).ToString("yyyy-MM") & "-01 00:00:01")
            ' Subtracting the day-of-month lands on the last day of the previous month, e.g. on
            ' the 17th, going back 17 days gives the last day of the prior month.
            Erq = Today().AddDays(-Today.Day)
            ' The time is reset to 23:59:59 so the whole last day falls inside the between range.
            Erq = CDate(Erq.ToString(OC_format_Date) & " 23:59:59")
            Tj_pic_GetCgje(Srq, Erq, TmpJE)
            lbcgje_3y.Text = TmpJE.ToString(LOA_Str_dj_xsd)

        Catch ex As Exception
            MsgBox("统计采购金额出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Sums 合计实洋 of 进货总表 over Srq..Erq for records marked 有效, with the same store filter as the
    ''' sales queries; RetJe is 0 when nothing matches the null conversion or when an error occurs.
    ''' </summary>
    Private Sub Tj_pic_GetCgje(ByVal Srq As DateTime, ByVal Erq As DateTime, ByRef RetJe As Decimal)
        Dim strsql As String = ""
        Dim dr As OleDb.OleDbDataReader = Nothing
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Try
            Dim TmpJE As Decimal = 0 '金额

            strsql = "select   sum(合计实洋) as 合计金额   from 进货总表 "
            strsql = strsql & " where [日期] between ###" & Srq.ToString(OC_format_DateTime) & "### and ###" & Erq.ToString(OC_format_DateTime) & "###"
            If cmbStoreName.Text = "" Or cmbStoreName.Text = "所有门店" Then
            Else
                strsql = strsql & " and  门店名称='" & Replace(cmbStoreName.Text, "'", "''") & "'"
            End If
            strsql = strsql & " and 作废='有效'"
            If Not IsNothing(dr) Then dr.Close()
            CNmain.RunSql(strsql, dr)
            If dr.HasRows Then
                dr.Read()
                TmpJE = TmpJE + OC_DbFiledVal_Ret_DecimalVal(dr("合计金额"))
            End If


            ' This is written on success. After an error RetJe is set to 0.
            RetJe = TmpJE
        Catch ex As Exception
            RetJe = 0
            MsgBox("统计销售金额,毛利出错！" & vbCrLf & vbCrLf & ex.Message, MsgBoxStyle.Critical)
        Finally
            If Not IsNothing(dr) Then dr.Close()
            Me.Cursor = System.Windows.Forms.Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' The handler lays out panels and calls BtnFind_Click itself; setting optzh_pic.Checked can
    ''' fire it again, and then BtnFind_Click runs once more, all while first_open_flag is still
    ''' True. The Finally clears the flag even if one of these throws.
    ''' </summary>
    Private Sub frmreport_jybb_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Try
            Me.optzh_pic_CheckedChanged(Me, Nothing)
            optzh_pic.Checked = True
            BtnFind_Click(Me, Nothing)
        Finally
            first_open_flag = False
        End Try

    End Sub


    ''' <summary>
    ''' Runs for every listed option control's CheckedChanged, both when a control becomes checked
    ''' and when it becomes unchecked, and ends by rerunning the query each time.
    ''' </summary>
    Private Sub optzh_pic_CheckedChanged(sender As Object, e As EventArgs) Handles optzh.CheckedChanged, optgh.CheckedChanged, optywy.CheckedChanged, optstorename.CheckedChanged, optjsfs.CheckedChanged, optjqbh.CheckedChanged, optzh_pic.CheckedChanged, optchart.CheckedChanged, optchart_kdj.CheckedChanged, optchart_kll.CheckedChanged, optchart_kdl.CheckedChanged
        ' Picture mode hides the grid and print buttons and fills the form with Panpic; the chart
        ' panel appears only when one of the four chart options is checked.
        If optzh_pic.Checked Then
            Pansj.Visible = False
            Panywtype.Visible = False
            pangh.Visible = False
            chkpic_LS.Visible = True
            chkpic_pf.Visible = True
            DGV.Visible = False
            BtnPrn.Visible = False
            BtnPrnxp.Visible = False
            Panpic.Visible = True
            Panpic.Dock = DockStyle.Fill
            If optchart.Checked Or optchart_kdj.Checked Or optchart_kdl.Checked Or optchart_kll.Checked Then
                Panchart.Visible = True
                Chart1.Visible = True
            Else
                Panchart.Visible = False
                Chart1.Visible = False
            End If

        Else
            chkpic_LS.Visible = False
            chkpic_pf.Visible = False
            Panpic.Visible = False
            DGV.Visible = True
            DGV.Dock = DockStyle.Fill
            BtnPrn.Visible = True
            BtnPrnxp.Visible = True
            Pansj.Visible = True
            If optjsfs.Checked Then
                Panywtype.Visible = True
            Else
                Panywtype.Visible = False
            End If
            ' The pangh panel follows optgh, and Panywtype is shown only for optjsfs.
            pangh.Visible = optgh.Checked

            If optchart.Checked Or optchart_kdj.Checked Or optchart_kdl.Checked Or optchart_kll.Checked Then
                Panchart.Visible = True
                Chart1.Visible = True
            Else
                Panchart.Visible = False
                Chart1.Visible = False
            End If
            ' In grid mode the grid and chart panel are mutually exclusive: whenever the chart
            ' panel shows, DGV is hidden.
            DGV.Visible = Not Panchart.Visible
        End If
        chkstorename_onlysale.Visible = optstorename.Checked

        BtnFind_Click(Me, Nothing)
    End Sub
    Private Sub DGV_MouseUp(sender As Object, e As MouseEventArgs) Handles DGV.MouseUp
        ' Only a right-button release is passed on, together with the screen-coordinate
        ' MousePosition.
        If e.Button = Windows.Forms.MouseButtons.Right Then proc_dgv_mouse_right(sender, e, MousePosition, "")
    End Sub

    ''' <summary>
    ''' Widths under 1100 keep the four panels at 300; above 1100 each gets a third of the form,
    ''' e.g. 1500 gives 500. The Double from / is rounded when stored in the Integer.
    ''' </summary>
    Private Sub frmreport_jybb_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Dim wid As Integer = 300
        If Me.Width < 1000 Then
        ElseIf Me.Width > 1100 Then
            wid = Me.Width / 3
        End If
        Panpic_cx.Width = wid
        Panpic_zx.Width = wid
        Panpic_xs.Width = wid
        Panpic_kc.Width = wid
    End Sub

    ''' <summary>
    ''' Builds one row per day from dtprq3 to dtprq4 inclusive; if dtprq4 is earlier, dif is
    ''' negative, the loop is skipped and the chart gets an empty table. Each day runs a retail
    ''' query and, when QEM_NORLEREL_Check_look_qtsr_qx returns True, a wholesale query, so a 30-day
    ''' range can run 60 queries.
    ''' </summary>
    Private Sub Tj_Chart()
        Dim strsql As String = ""
        Dim dr As OleDb.OleDbDataReader = Nothing
        Try
            Dim dif As Integer

            Dim TmpXSMLJE As Decimal = 0
            Dim TmpXSJE As Decimal = 0
            Dim TmpTHMLJE As Decimal = 0
            Dim TmpTHJE As Decimal = 0
            Dim TmpGZSFY As Decimal = 0
            Dim TmpAllMLJE As Decimal = 0

            ' dt is a form-level field and is replaced on every run, discarding the previous
            ' table.
            dt = New DataTable
            dt.Columns.Add("日期", GetType(String))
            dt.Columns.Add("金额", GetType(Decimal))

            dif = DateDiff(DateInterval.Day, dtprq3.Value, dtprq4.Value)


            Dim dr1 As DataRow
            For i = 0 To dif
                TmpXSJE = 0

                strsql = "select sum(合计金额) as je from 零售总表 "
                ' Each day is bounded from 00:00:01 to 23:59:59 of dtprq3 plus i days.
                strsql = strsql & " where [日期] between ###" & CDate((dtprq3.Value.AddDays(i)).ToString(OC_format_Date) & " 00:00:01").ToString(OC_format_DateTime) & "### and ###" & CDate((dtprq3.Value.AddDays(i)).ToString(OC_format_Date) & " 23:59:59").ToString(OC_format_DateTime) & "###"
                If cmbStoreName.Text = "" Or cmbStoreName.Text = "所有门店" Then
                Else
                    strsql = strsql & " and [门店名称]='" & Replace(cmbStoreName.Text, "'", "''") & "'"
                End If
                If Not IsNothing(dr) Then dr.Close()
                CNmain.RunSql(strsql, dr)
                Do While dr.Read
                    TmpXSJE = TmpXSJE + OC_DbFiledVal_Ret_DecimalVal(dr("je"))

                Loop
                If QEM_NORLEREL_Check_look_qtsr_qx() Then
                    strsql = "select sum(合计实洋) as je from 批发总表 "
                    strsql = strsql & " where [日期] between ###" & CDate((dtprq3.Value.AddDays(i)).ToString(OC_format_Date) & " 00:00:01").ToString(OC_format_DateTime) & "### and ###" & CDate((dtprq3.Value.AddDays(i)).ToString(OC_format_Date) & " 23:59:59").ToString(OC_format_DateTime) & "###"
                    If cmbStoreName.Text = "" Or cmbStoreName.Text = "所有门店" Then
                    Else
                        strsql = strsql & " and [门店名称]='" & Replace(cmbStoreName.Text, "'", "''") & "'"
                    End If
                    strsql = strsql & " and 作废='有效'"
                    If Not IsNothing(dr) Then dr.Close()
                    CNmain.RunSql(strsql, dr)
                    Do While dr.Read
                        TmpXSJE = TmpXSJE + OC_DbFiledVal_Ret_DecimalVal(dr("je"))

                    Loop
                End If

                dr1 = dt.NewRow()
                ' Labels keep only month and day, so a range longer than a year repeats labels.
                dr1("日期") = (dtprq3.Value.AddDays(i)).ToString("MM-dd")
                dr1("金额") = TmpXSJE
                dt.Rows.Add(dr1)
            Next i

            ' Clearing the source first makes the grid rebuild its columns from the new table
            ' before the 金额 format is applied.
            DGV.DataSource = Nothing
            DGV.DataSource = dt
            DGV.Columns("金额").DefaultCellStyle.Format = "0.00"

            Disp_Data(DGV, "销售额走势图", "金额", "日期", "金额", DGV.Rows.Count)
            Chart1.Visible = True
        Catch ex As Exception
            MessageBox.Show("统计失败！" & vbCrLf & ex.Message)
        Finally
            If Not IsNothing(dr) Then dr.Close()
        End Try

    End Sub
    ''' <summary>
    ''' The selected index is used directly as a SeriesChartType value, so item i in the combo must
    ''' match enum value i. Series 0 must already exist, which Disp_Data supplies.
    ''' </summary>
    Private Sub cmbChartType_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbChartType.SelectedValueChanged
        Chart1.Series.Item(0).ChartType = cmbChartType.SelectedIndex
    End Sub
    ''' <summary>
    ''' Clears Chart1 and rebuilds one area named ChartName and one line series from the first
    ''' TotalRowNum grid rows, taking Y from column ColY and axis labels from column ColX. ColY is
    ''' also used as the Y-axis title and ColX as the X-axis title.
    ''' </summary>
    Public Sub Disp_Data(ByVal dgv As DataGridView, ByVal ChartName As String, ByVal SeriesName As String, ByVal ColX As String, ByVal ColY As String, ByVal TotalRowNum As Integer)
        Chart1.ChartAreas.Clear()
        Chart1.Series.Clear()
        Chart1.Titles.Clear()


        '显示图标标题
        Dim Tittle As New Title(ChartName)

        Tittle.Font = New Font("Trebuchet MS", 11, FontStyle.Bold)
        Chart1.Titles.Add(Tittle)

        Dim myarea As New ChartArea(ChartName)
        myarea.AxisX.MajorGrid.LineDashStyle = ChartDashStyle.Dot
        myarea.AxisY.MajorGrid.LineDashStyle = ChartDashStyle.Dot
        myarea.AxisX.Interval = 1
        ' With 3D disabled, the Area3DStyle settings below have no visible effect unless Enable3D
        ' is turned on.
        myarea.Area3DStyle.Enable3D = False
        Chart1.BackGradientStyle = GradientStyle.TopBottom
        Chart1.BackSecondaryColor = Color.White
        Chart1.BorderlineColor = Color.FromArgb(26, 59, 105)
        Chart1.BorderlineDashStyle = ChartDashStyle.Solid
        Chart1.BorderlineWidth = 2
        Chart1.BorderSkin.SkinStyle = BorderSkinStyle.Emboss
        Chart1.BackColor = Color.SteelBlue
        Chart1.Dock = DockStyle.Fill
        myarea.Area3DStyle.Inclination = 15
        myarea.Area3DStyle.IsClustered = True
        myarea.Area3DStyle.IsRightAngleAxes = False
        myarea.Area3DStyle.Perspective = 10
        myarea.Area3DStyle.Rotation = 10
        myarea.Area3DStyle.WallWidth = 0

        Dim TotalSeries As Integer
        TotalSeries = TotalRowNum '设定显示的系列数
        Dim myserie As Series


        '系列名称
        myserie = New Series(SeriesName)
        ' The series finds its area by this name, and both are added to Chart1 only at the end.
        myserie.ChartArea = ChartName ' 指定该系列放在哪个图表中
        myarea.AxisX.Title = ColX
        myarea.AxisY.Title = ColY
        myserie.IsValueShownAsLabel = True


        myserie.XValueType = DataVisualization.Charting.ChartValueType.Single
        myserie.MarkerStyle = DataVisualization.Charting.MarkerStyle.Circle
        myserie.MarkerSize = 4

        Dim mytotalrow As Integer
        mytotalrow = TotalSeries
        Dim Ydec As Decimal
        Dim decMinY, decMaxY, decMinX, decMaxX As Decimal
        ' The Y minimum starts at 0, so it never rises above 0; only negative values lower it.
        decMinY = 0
        decMaxY = 0
        ' The X axis spans 0 to the row count plus 1, leaving room for the extra closing point.
        decMaxX = TotalRowNum
        decMinX = 0
        For j As Integer = 0 To mytotalrow - 1
            Ydec = OC_DbFiledVal_Ret_DecimalVal(dgv.Rows(j).Cells(ColY).Value)


            If Ydec < decMinY Then decMinY = CDec(dgv.Rows(j).Cells(ColY).Value)
            If Ydec > decMaxY Then decMaxY = CDec(dgv.Rows(j).Cells(ColY).Value)

        Next


        myarea.AxisX.Minimum = decMinX
        myarea.AxisX.Maximum = decMaxX + 1

        myarea.AxisY.Minimum = decMinY
        ' Small maxima get a fixed ceiling of 2. Otherwise the maximum is rounded up to the next
        ' multiple of 10; for 57 this gives 60. When that exceeds 100, about a tenth more is
        ' added: 1234 gives 1240, then 1240 plus Int(12.4)*10 = 1360.
        If decMaxY < 1 Then
            myarea.AxisY.Maximum = 2
        Else
            myarea.AxisY.Maximum = Int(decMaxY / 10) * 10 + 10
            If myarea.AxisY.Maximum / 10 > 10 Then
                myarea.AxisY.Maximum += Int(myarea.AxisY.Maximum / 10 / 10) * 10
            End If
        End If
        Dim Xstr As String
        Dim XDouble As Double
        For j As Integer = 0 To mytotalrow - 1
            Xstr = OC_DbFiledVal_Ret_StrVal(dgv.Rows(j).Cells(ColX).Value)
            XDouble = OC_DbFiledVal_Ret_DecimalVal(dgv.Rows(j).Cells(ColY).Value)
            ' Points are appended in row order, so index j is the point just added for row j.
            myserie.Points.AddY(XDouble)
            myserie.Points(j).AxisLabel = Xstr
            myserie.Points(j).IsValueShownAsLabel = True
            myserie.Points(j).Label = XDouble
        Next

        ' 此处再增加一个点,多一个点后收尾相接.
        myserie.Points.AddY(0)
        ' TotalSeries equals the number of points added by the loop, so this index addresses the
        ' zero point just appended.
        myserie.Points(TotalSeries).AxisLabel = ""
        myserie.Points(TotalSeries).IsValueShownAsLabel = True
        myserie.Points(TotalSeries).Label = 0
        myserie.BorderWidth = 1
        myserie.ShadowOffset = 1
        myserie.IsVisibleInLegend = True '是否显示右下角的说明
        myserie.IsValueShownAsLabel = False
        myserie.ChartType = DataVisualization.Charting.SeriesChartType.Line
        myserie.Color = Color.FromArgb(224, 64, 10) ' 系列颜色
        myserie.LegendText = SeriesName '这是放在图标右下角的系列标识
        myserie.Font = New Font("", 10, FontStyle.Regular)
        myserie.LabelForeColor = System.Drawing.Color.Blue
        Chart1.ChartAreas.Add(myarea)
        Chart1.Series.Add(myserie)
    End Sub

End Class
