' Designer-maintained half of a report form: it declares the form's controls (labels, panels,
' option buttons, check boxes, numeric and date pickers, combo boxes, a chart, two grids and two
' buttons) and releases the designer component container when the form is disposed. It also holds
' four private fields: a data table, a grid helper object, a SQL text string and a Boolean flag.
' All of them start as Nothing or False, because none of them is initialized here.
Imports System.Data.SqlClient
Imports System.Windows.Forms.DataVisualization.Charting
Imports NPOI.OpenXmlFormats.Shared
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmreport_jybb
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form's Dispose still runs if disposing the
        ' component container throws an exception.
        Try
            ' When disposing is False the call comes from the finalizer path, so managed
            ' components are left alone. The Nothing check covers forms whose designer never
            ' created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets any method with a Handles clause on one of these controls be attached
    ''' automatically whenever the field is assigned, and detached again when it is reassigned.
    ''' </summary>
    Friend WithEvents lbxsje_bz As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents lbxsje_zt As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lbxsje_jt As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Pansj As System.Windows.Forms.Panel
    Friend WithEvents Panel28 As System.Windows.Forms.Panel
    Friend WithEvents Panel27 As System.Windows.Forms.Panel
    Friend WithEvents optzh_pic As System.Windows.Forms.RadioButton
    Friend WithEvents nudpic_cxts As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chkpic_pf As System.Windows.Forms.CheckBox
    Friend WithEvents chkpic_LS As System.Windows.Forms.CheckBox
    Friend WithEvents cmbdj As System.Windows.Forms.ComboBox
    Friend WithEvents lbkcsl As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents optchart As System.Windows.Forms.RadioButton
    Friend WithEvents Panchart As System.Windows.Forms.Panel
    Friend WithEvents dtprq3 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents dtprq4 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lbChartType As System.Windows.Forms.Label
    Friend WithEvents cmbChartType As System.Windows.Forms.ComboBox
    Friend WithEvents Chart1 As System.Windows.Forms.DataVisualization.Charting.Chart
    Friend WithEvents chkyw_iccz As System.Windows.Forms.CheckBox
    Friend WithEvents chkyw_all As System.Windows.Forms.CheckBox
    Friend WithEvents chkyw_jh As System.Windows.Forms.CheckBox
    Friend WithEvents chkyw_pf As System.Windows.Forms.CheckBox
    Friend WithEvents chkstorename_onlysale As System.Windows.Forms.CheckBox
    Friend WithEvents optchart_kdj As System.Windows.Forms.RadioButton
    Friend WithEvents optchart_kll As System.Windows.Forms.RadioButton
    Friend WithEvents optchart_kdl As System.Windows.Forms.RadioButton
    Friend WithEvents lbssje_readme As System.Windows.Forms.Label
    Friend WithEvents pangh As System.Windows.Forms.Panel
    Friend WithEvents chkgh_fyzc As System.Windows.Forms.CheckBox
    Friend WithEvents chkgh_qtsr As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents chkgh_fk As System.Windows.Forms.CheckBox
    Friend WithEvents chkgh_cg As System.Windows.Forms.CheckBox
    Friend WithEvents chkgh_sk As System.Windows.Forms.CheckBox
    Friend WithEvents chkgh_pf As System.Windows.Forms.CheckBox
    Friend WithEvents dgvcxsp As System.Windows.Forms.DataGridView
    Friend WithEvents dgvzxsp As System.Windows.Forms.DataGridView
    Friend WithEvents btnzxsp As System.Windows.Forms.Button
    Friend WithEvents btncxsp As System.Windows.Forms.Button

    ''' <summary>
    ''' A class-level Dim field is Private by default and stays Nothing until code assigns a table
    ''' to it.
    ''' </summary>
    Dim dt As DataTable
    'DataGridView的特殊数据操作
    Private CLass_Dgv As Class_SQLRD_DT_DGV
    '要展示的数据
    Private Yw_sql As String
    ''' <summary>
    ''' This field defaults to False when the form is constructed, until something sets it.
    ''' </summary>
    Private first_open_flag As Boolean
End Class
