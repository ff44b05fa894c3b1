' Sets up a report form. The constructor creates the DataTable and the Class_SQLRD_DT_DGV helper,
' clears Yw_sql and sets first_open_flag before building the controls, then runs the 报表_经营报表
' permission check. On Load, Clear_Val resets the date ranges, store list, chart-type and
' price-basis choices. It then narrows the business-type checkboxes according to two further
' permission checks. The print button passes DGV and the current date range to frmprndgv.
Option Compare Text
Partial Public Class frmreport_jybb
    Inherits System.Windows.Forms.Form

    Public Sub New()
        dt = New System.Data.DataTable()
        CLass_Dgv = New Class_SQLRD_DT_DGV()
        Yw_sql = ""
        first_open_flag = True
        InitializeComponent()
        ' If the check returns False, Close is called while still inside New, after
        ' InitializeComponent has already built the controls.
        If Not MyYgxx.Mdl_相关函数_员工.OC_Check_Ygqx("报表_经营报表", True, "") Then
            Close()
        End If
    End Sub

    Private Sub frmqt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Clear_Val()
    End Sub

    Private Sub Clear_Val()
        DTPrq1.Value = MyProg.Mdl_公共子程序.Get_CurToday_DateAndTime000000()
        DTPrq2.Value = MyProg.Mdl_公共子程序.Get_CurToday_DateAndTime235959()
        Dim a As Object
        Mdl_填充.Fill_StoreName(cmbStoreName, True, True, True)
        ' The second range starts six days back at the current time of day, so it covers seven
        ' calendar days.
        dtprq3.Value = Now.AddDays(-6)
        dtprq4.Value = Now
        cmbChartType.Items.Clear()
        ' Adds the name of each SeriesChartType value to the combo; the default "Line" set below
        ' is one of these names.
        For Each a In [Enum].GetValues(GetType(System.Windows.Forms.DataVisualization.Charting.SeriesChartType))
            cmbChartType.Items.Add([Enum].GetName(GetType(System.Windows.Forms.DataVisualization.Charting.SeriesChartType), a))
        Next
        cmbChartType.Text = "Line"
        nudpic_cxts.Value = 30
        cmbdj.Items.Clear()
        cmbdj.Items.Add("单价")
        cmbdj.Items.Add("零售折扣")
        cmbdj.Items.Add("进货折扣")
        cmbdj.Items.Add("最后进货价")
        cmbdj.Items.Add("成本单价")
        cmbdj.Text = "成本单价"
        ' When this check fails, chkpic_pf is hidden and the wholesale and receipt options are
        ' cleared. Each business type except wholesale is ticked in place of chkyw_all, and the
        ' only-sale store option is ticked and then disabled so it cannot be changed.
        If Not OEM_NORLEREL.Mdl_OEM_NORLEREL.QEM_NORLEREL_Check_look_kh_qx() Then
            chkpic_pf.Checked = False
            chkpic_pf.Visible = False
            chkgh_pf.Checked = False
            chkgh_sk.Checked = False
            chkyw_all.Checked = False
            chkyw_xs.Checked = True
            chkyw_th.Checked = True
            chkyw_cj.Checked = True
            chkyw_rj.Checked = True
            chkyw_hycz.Checked = True
            chkyw_iccz.Checked = True
            chkyw_jh.Checked = True
            chkyw_pf.Checked = False
            chkfyzc.Checked = False
            chkqtsr.Checked = False
            chkstorename_onlysale.Checked = True
            chkstorename_onlysale.Enabled = False
        End If
        ' This check runs independently of the first, so if either one fails, the expense and
        ' other-income options stay off.
        If Not OEM_NORLEREL.Mdl_OEM_NORLEREL.QEM_NORLEREL_Check_look_qtsr_qx() Then
            chkgh_qtsr.Checked = False
            chkgh_fyzc.Checked = False
            chkyw_all.Checked = False
            chkyw_xs.Checked = True
            chkyw_th.Checked = True
            chkyw_cj.Checked = True
            chkyw_rj.Checked = True
            chkyw_hycz.Checked = True
            chkyw_iccz.Checked = True
            chkyw_jh.Checked = True
            chkfyzc.Checked = False
            chkqtsr.Checked = False
        End If
    End Sub

    Private Sub BtnPrn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrn.Click
        ' The second argument joins the form's Name and the grid's Name with a dot. The header
        ' text puts the two date pickers' text on separate lines.
        Dim f_Prndgv As New frmprndgv(DGV, Name & "." & DGV.Name, "统计", "起始时间:" & DTPrq1.Text & vbCrLf & "终止时间:" & DTPrq2.Text)
        If ((Not f_Prndgv Is Nothing) AndAlso (Not f_Prndgv.IsDisposed)) Then
            f_Prndgv.ShowDialog()
            f_Prndgv.Dispose()
        End If
    End Sub
    Private Sub Btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btnclose.Click
        Close()
    End Sub

End Class
