Option Compare Text

Imports System.Windows.Forms.DataVisualization.Charting  '可视化图表 命名空间
Imports WindowsApplication1.MyProg

''' <summary>
'''   成显示指定表中的指定两个字段信息的图表
''' </summary>
''' <remarks>可使用一个DataGridView 获取数据信息, </remarks>
Public Class frmchart


    ''' <summary>
    '''   显示指定表中的指定两个字段信息的图表
    ''' </summary>
    ''' <param name="dgv">数据源控件:有数据的DataGridView</param>
    ''' <param name="ChartName">ChartName</param>
    ''' <param name="SeriesName">SeriesName</param>
    ''' <param name="ColX">作为X轴的列数据</param>
    ''' <param name="ColY">作为Y轴的列数据</param>
    Public Sub Disp_Data(ByVal dgv As DataGridView, ByVal ChartName As String, ByVal SeriesName As String, _
                         ByVal ColX As String, ByVal ColY As String, ByVal TotalRowNum As Integer)

        Chart1.ChartAreas.Clear()
        Chart1.Series.Clear()

        Dim TempChartTitle As New Title(ChartName)
        TempChartTitle.Font = New Font("Trebuchet MS", 11, FontStyle.Bold)
        Chart1.Titles.Add(TempChartTitle)


        Dim ChartAreaChart As New ChartArea(ChartName)

        ChartAreaChart.AxisX.MajorGrid.LineDashStyle = ChartDashStyle.Dot
        ChartAreaChart.AxisY.MajorGrid.LineDashStyle = ChartDashStyle.Dot
        ChartAreaChart.AxisX.Interval = 1 '设置坐标轴的数据间隔

        '*******************************
        ChartAreaChart.Area3DStyle.Enable3D = False
        Chart1.BackGradientStyle = GradientStyle.TopBottom
        Chart1.BackSecondaryColor = Color.White
        Chart1.BorderlineColor = Color.FromArgb(26, 59, 105)
        Chart1.BorderlineDashStyle = ChartDashStyle.Solid
        Chart1.BorderlineWidth = 2
        Chart1.BorderSkin.SkinStyle = BorderSkinStyle.Emboss
        Chart1.BackColor = Color.SteelBlue

        '*******************************
        Chart1.Dock = DockStyle.Fill
        ChartAreaChart.Area3DStyle.Inclination = 15
        ChartAreaChart.Area3DStyle.IsClustered = True
        ChartAreaChart.Area3DStyle.IsRightAngleAxes = False
        ChartAreaChart.Area3DStyle.Perspective = 10
        ChartAreaChart.Area3DStyle.Rotation = 10
        ChartAreaChart.Area3DStyle.WallWidth = 0

        Dim ResultSeries As New Series(SeriesName)
        ResultSeries.ChartArea = ChartName

        ChartAreaChart.AxisX.Title = ColX
        ChartAreaChart.AxisY.Title = ColY
        ResultSeries.IsValueShownAsLabel = True '设置显示序列Series的值
        ResultSeries.XValueType = ChartValueType.Single  '设置X轴为单精度
        ResultSeries.MarkerStyle = MarkerStyle.Circle  '序列里的点标记形状
        ResultSeries.MarkerSize = 4  '设置点标记大小

        '*数据源处理*******************************
        '处理数据源：只处理查询到数据的行，其他数据不再关系
        Dim TotalRow As Integer = TotalRowNum '需处理的总行数

        Dim TempNum As Decimal
        Dim MinNum As Decimal = 0
        Dim MaxNum As Decimal = 0

        Dim i, RowX As Integer
        Dim Str As String
        Dim MyNum As Double

        For i = 0 To TotalRow - 1
            '数据源处理
            TempNum = OC_DbFiledVal_Ret_DecimalVal(dgv.Rows(i).Cells(ColY).Value)
            If TempNum < MinNum Then MinNum = dgv.Rows(i).Cells(ColY).Value '记录最小值
            If TempNum > MaxNum Then MaxNum = dgv.Rows(i).Cells(ColY).Value '记录最大值
        Next i

        '*Y轴设置
        ChartAreaChart.AxisX.Minimum = Convert.ToDouble(0)
        ChartAreaChart.AxisX.Maximum = Convert.ToDouble(TotalRow + 1)

        ChartAreaChart.AxisY.Minimum = Convert.ToDouble(MinNum)
        If MaxNum < 1 Then
            ChartAreaChart.AxisY.Maximum = 1.0R * 2
        Else
            ChartAreaChart.AxisY.Maximum = Int(MaxNum / 10) * 10 + 10   '第二个10是扩大上限10%
            If ChartAreaChart.AxisY.Maximum / 10 > 10 Then
                ChartAreaChart.AxisY.Maximum += Int(ChartAreaChart.AxisY.Maximum / 10 / 10) * 10
            End If
        End If


        For RowX = 0 To TotalRow - 1
            '*数据源Y值处理
            Str = OC_DbFiledVal_Ret_StrVal(dgv.Rows(RowX).Cells(ColX).Value)
            MyNum = OC_DbFiledVal_Ret_DecimalVal(dgv.Rows(RowX).Cells(ColY).Value) '取值
            ResultSeries.Points.AddY(MyNum) '点值设置

            ResultSeries.Points(RowX).AxisLabel = Str '设置X轴标示的内容

            ResultSeries.Points(RowX).IsValueShownAsLabel = True '显示值
            ResultSeries.Points(RowX).Label = MyNum '设置显示的值 为 值

        Next RowX

        ResultSeries.Points.AddY(0)
        ResultSeries.Points(TotalRow).AxisLabel = ""
        ResultSeries.Points(TotalRow).IsValueShownAsLabel = True
        ResultSeries.Points(TotalRow).Label = 0

        ResultSeries.BorderWidth = 1
        ResultSeries.ShadowOffset = 1

        ResultSeries.IsVisibleInLegend = True   '看到序列
        ResultSeries.IsValueShownAsLabel = False '可视化图表不显示值
        ResultSeries.ChartType = SeriesChartType.Column   '设置图表类型
        ResultSeries.Color = Color.FromArgb(224, 64, 10) '设置颜色
        ResultSeries.LegendText = SeriesName
        ResultSeries.Font = New System.Drawing.Font("", 10, System.Drawing.FontStyle.Regular)
        ResultSeries.LabelForeColor = Color.Blue

        Chart1.ChartAreas.Add(ChartAreaChart)
        Chart1.Series.Add(ResultSeries)
        ResultSeries.Points.AddY(25.5)

    End Sub

    Public Sub New()
        Dim Value As Object
        ' 此调用是 Windows 窗体设计器所必需的。
        InitializeComponent()

        ' 在 InitializeComponent() 调用之后添加任何初始化。
        Mdl_公共子程序.SetIcon(Me)

        Me.cmbChartType.Items.Clear()

        For Each Value In System.Enum.GetValues(GetType(SeriesChartType))
            Me.cmbChartType.Items.Add(System.Enum.GetName(GetType(SeriesChartType), Value))
        Next Value

        Me.cmbChartType.Text = "Column"
        Me.chk3d.Checked = False

    End Sub

    Private Sub chk3d_Click(sender As Object, e As EventArgs) Handles chk3d.Click
        Chart1.ChartAreas(0).Area3DStyle.Enable3D = Me.chk3d.Checked
    End Sub

    Private Sub cmbChartType_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbChartType.SelectedValueChanged
        Chart1.Series(0).ChartType = Me.cmbChartType.SelectedIndex
    End Sub

    Private Sub BtnPrn_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        '保存为图片文件

        Dim SaveFileDialog1 As New SaveFileDialog()
        SaveFileDialog1.Filter = "JPG文件|*.jpg"
        Dim FName As String = ""

        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then
            Return
        End If
        FName = SaveFileDialog1.FileName
        Chart1.SaveImage(FName, Imaging.ImageFormat.Jpeg)
        MessageBox.Show("图表已保存为图片文件！" & vbCrLf & FName)

    End Sub

End Class
